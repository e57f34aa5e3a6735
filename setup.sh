# Sourced by test.sh and start.sh: installs the Debian packages that are missing and restores NuGet packages.
export LANG=es_PE.UTF-8
need=""
for p in mono-complete xvfb xauth libgdiplus cups printer-driver-cups-pdf poppler-utils xdg-utils curl; do dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"; done
if [ -n "$need" ]; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi
dotnet restore PrineRa.slnx -v q >/dev/null
# Printers (a device): CUPS with cups-pdf. "IMP-FACTURAS" (the tickets) and the default "PDF" print to PDF files
# in the printing user's ~/PDF.
pgrep -x cupsd >/dev/null || /usr/sbin/cupsd
for i in $(seq 1 20); do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
for impresora in IMP-FACTURAS PDF; do
  lpstat -p "$impresora" >/dev/null 2>&1 || lpadmin -p "$impresora" -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
done
lpstat -d 2>/dev/null | grep -q ": PDF" || lpadmin -d PDF
# MariaDB with database/ loaded, then the SQL Server stand-in on 127.0.0.1:1433.
bash database/start.sh >/dev/null && bash stubs/SqlServer/start.sh >/dev/null || { echo "the database or its stand-in did not start"; exit 1; }
# The electronic-invoicing and RUC-lookup stand-in on 127.0.0.1:8095 (http) and :8096 (https).
export EFACT_LOG=${EFACT_LOG:-/tmp/efacturacion.log}
bash stubs/EFacturacion/start.sh >/dev/null || { echo "the e-invoicing stand-in did not start"; exit 1; }
touch "$EFACT_LOG"   # the tests read its size before the first request
