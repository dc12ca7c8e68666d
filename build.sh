#!/usr/bin/env bash
# Installs and starts what the two programs and their tests need, builds both programs and runs every test.
set -euo pipefail
cd "$(dirname "$0")"
export DEBIAN_FRONTEND=noninteractive DISPLAY=:99
apt-get update -qq
apt-get install -y -qq mono-complete xvfb cups printer-driver-cups-pdf postgresql gcc > /dev/null

# Windows Forms' X display
pgrep -x Xvfb > /dev/null || { Xvfb :99 -screen 0 1024x768x24 > /dev/null 2>&1 & sleep 2; }

# The printer's stand-in: a CUPS queue that prints to PDF files in ~/PDF, the default printer
pgrep -x cupsd > /dev/null || cupsd
lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E 2> /dev/null
lpadmin -d PDF

# ConVer's database
pg_ctlcluster 15 main status > /dev/null || pg_ctlcluster 15 main start
su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'conver'\"" | grep -q 1 \
  || su postgres -c "psql -q -c \"CREATE ROLE conver LOGIN PASSWORD 'conver'\" -c 'CREATE DATABASE conver OWNER conver'"
PGPASSWORD=conver PGOPTIONS='-c client_min_messages=warning' psql -q -h localhost -U conver -d conver -f 001_ConVer/src/ConVer.sql

# ActPdv's stand-ins: the point-of-sale program beside its installer, on the drive ActPdv runs from (/)
gcc -o stubs/ContosoDocs/Pdv/Instalador/PosPdv.exe stubs/ContosoDocs/Pdv/Instalador/PosPdv.c
ln -sfn "$PWD/stubs/ContosoDocs" /ContosoDocs

dotnet test 001_ConVer/tests
dotnet test 002_ActPdv/tests
