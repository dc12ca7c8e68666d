'Form1 tal como la abre el programa, contra la base de datos de ejemplo (ConVer.sql).
Public Class Form1Tests

    ''' <summary>
    ''' Consultar sets both boxes first and then sends Enter only to txtLicSie, so licPc must
    ''' already hold its value when the query fires; OnKeyPress is protected, so reflection raises
    ''' it as a real key would.
    ''' </summary>
    Private Shared Sub Consultar(ByVal frm As Form1, ByVal licSie As String, Optional ByVal licPc As String = "")
        frm.txtLicSie.Text = licSie
        frm.txtLicPc.Text = licPc
        'Enter en la caja, como la tecla del usuario
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm.txtLicSie, {New KeyPressEventArgs(ChrW(Keys.Enter))})
    End Sub

    ''' <summary>
    ''' Renglones counts through the form's BindingContext for the grid's own DataSource and
    ''' DataMember, so it sees exactly the rows the grid binds.
    ''' </summary>
    Private Shared Function Renglones(ByVal frm As Form1) As Integer
        Return frm.BindingContext(frm.grdLic.DataSource, frm.grdLic.DataMember).Count
    End Function

    <Fact>
    Public Sub AbreConSuBarraRejillaYLogo()
        Using frm As New Form1
            frm.Show()
            ' Each button's ImageIndex must resolve to an image in the toolbar's ImageList.
            For Each btn As ToolBarButton In {frm.Inicializar, frm.Imprimir}
                Assert.NotNull(frm.tbaPrincipal.ImageList.Images(btn.ImageIndex))
            Next
            Assert.Equal(9, frm.grdLic.TableStyles("tabLic").GridColumnStyles.Count)
            Assert.Equal(New Size(96, 32), frm.PicLogo.Image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub EnterMuestraNombresVersionesYTotal()
        Using frm As New Form1
            frm.Show()
            Consultar(frm, "000101")
            Assert.Equal("Comercializadora del Norte, S.A. de C.V.", frm.lblNomFis.Text)
            Assert.Equal("Abarrotes El Norte", frm.lblNomCom.Text)
            ' For "000101", the sample data gives three rows, and lblTot shows that count as text;
            ' grdLic(2, 1) is the third row, second column.
            Assert.Equal(3, Renglones(frm))
            Assert.Equal("3", frm.lblTot.Text)
            Assert.Equal("000002", frm.grdLic(2, 1))
            Assert.Equal("", frm.ErrorProv.GetError(frm.txtLicSie))
        End Using
    End Sub

    <Fact>
    Public Sub LicPcLimitaLasVersionesASuPc()
        Using frm As New Form1
            frm.Show()
            ' With licPc "000002", one row remains, and the value that was at row 2 unfiltered now
            ' sits at row 0.
            Consultar(frm, "000101", "000002")
            Assert.Equal(1, Renglones(frm))
            Assert.Equal("000002", frm.grdLic(0, 1))
            Assert.Equal("1", frm.lblTot.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LicSieVaciaMarcaErrorSinConsultar()
        Using frm As New Form1
            frm.Show()
            Consultar(frm, "")
            Assert.NotEqual("", frm.ErrorProv.GetError(frm.txtLicSie))
            ' An empty licSie leaves lblTot empty, unlike an unknown licence, which writes "0".
            Assert.Equal("", frm.lblTot.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LicSieDesconocidaMarcaErrorYDejaVacio()
        Using frm As New Form1
            frm.Show()
            ' A successful query runs first, so the test checks that an unknown licence clears the
            ' names and rows it left behind.
            Consultar(frm, "000101")
            Consultar(frm, "999999")
            Assert.NotEqual("", frm.ErrorProv.GetError(frm.txtLicSie))
            Assert.Equal("", frm.lblNomFis.Text)
            Assert.Equal("", frm.lblNomCom.Text)
            Assert.Equal(0, Renglones(frm))
            Assert.Equal("0", frm.lblTot.Text)
        End Using
    End Sub

    <Fact>
    Public Sub InicializarLimpiaLaPantalla()
        Using frm As New Form1
            frm.Show()
            Consultar(frm, "000101", "000001")
            ' OnButtonClick is protected, so reflection raises the Inicializar click as the
            ' toolbar would.
            GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm.tbaPrincipal, {New ToolBarButtonClickEventArgs(frm.Inicializar)})
            For Each ctl As Control In {frm.txtLicSie, frm.txtLicPc, frm.lblNomFis, frm.lblNomCom, frm.lblTot}
                Assert.Equal("", ctl.Text)
            Next
            Assert.Equal(0, Renglones(frm))
        End Using
    End Sub

    <Theory>
    <InlineData("000101", 1)>
    <InlineData("000103", 2)>
    Public Sub ElReporteOcupaLasPaginasDeSusRenglones(ByVal licSie As String, ByVal nPaginas As Integer)
        Using frm As New Form1
            frm.Show()
            Consultar(frm, licSie)
            ' PreviewPrintController keeps pages in memory, and GetPreviewPageInfo's length counts
            ' them: 1 page for "000101", 2 for "000103".
            Dim ctlPrevia As New Printing.PreviewPrintController
            frm.prdReporte.PrintController = ctlPrevia
            frm.prdReporte.Print()
            Assert.Equal(nPaginas, ctlPrevia.GetPreviewPageInfo().Length)
        End Using
    End Sub
End Class
