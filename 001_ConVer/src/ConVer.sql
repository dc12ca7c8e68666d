-- Esquema y datos de ejemplo de ConVer: los clientes y las versiones de software de sus licencias.
DROP TABLE IF EXISTS versiones, clientes;

CREATE TABLE clientes (
    alicsie varchar(6) PRIMARY KEY,
    anomfis varchar(80) NOT NULL,
    anomcom varchar(80) NOT NULL
);

CREATE TABLE versiones (
    alicsie varchar(6) NOT NULL REFERENCES clientes,
    alicpc  varchar(6) NOT NULL,
    aliccon varchar(6) NOT NULL,
    anumsis integer NOT NULL,
    anomsis varchar(6) NOT NULL,
    adessis varchar(40) NOT NULL,
    averaut varchar(10) NOT NULL,
    afecaut date NOT NULL,
    aautsp  varchar(2) NOT NULL,
    PRIMARY KEY (alicsie, alicpc, anumsis)
);

INSERT INTO clientes VALUES
    ('000101', 'Comercializadora del Norte, S.A. de C.V.', 'Abarrotes El Norte'),
    ('000102', 'Servicios Farmacéuticos del Bajío, S.C.', 'Farmacias Bajío'),
    ('000103', 'Distribuidora Central de Tiendas, S.A.', 'Tiendas Central');

INSERT INTO versiones VALUES
    ('000101', '000001', '000001', 1, 'PDV', 'Punto de venta', '3.2.15', '2026-03-10', 'A'),
    ('000101', '000001', '000001', 2, 'INV', 'Inventarios', '2.0.4', '2026-03-10', 'A'),
    ('000101', '000002', '000002', 1, 'PDV', 'Punto de venta', '3.1.9', '2025-11-02', 'S'),
    ('000102', '000001', '000001', 1, 'PDV', 'Punto de venta', '3.2.15', '2026-05-21', 'A');

-- Una cadena con una caja por tienda: su reporte ocupa varias páginas.
INSERT INTO versiones
SELECT '000103', lpad(n::text, 6, '0'), lpad(n::text, 6, '0'), 1, 'PDV', 'Punto de venta', '3.2.15', '2026-07-01', 'A'
FROM generate_series(1, 80) AS n;
