#!/usr/bin/env bash
# Starts the stand-in for the e-invoicing services and the RUC lookup (Program.vb) in the background:
# builds it if needed, waits for its port, and has Mono trust its HTTPS certificate.
# Usage: start.sh [http-port [https-port]]   (or EFACT_PORT / EFACT_HTTPS_PORT; EFACT_LOG for the log path)
# The log (default ./efacturacion.log) is written in the folder this is run from.
set -e
DIR="$(cd "$(dirname "$0")" && pwd)"
PORT="${1:-${EFACT_PORT:-8095}}"
HTTPS_PORT="${2:-${EFACT_HTTPS_PORT:-$((PORT + 1))}}"
OUT="$DIR/bin/Release/net10.0"
DLL="$OUT/EFacturacion.dll"

if [ ! -f "$DLL" ] || [ -n "$(find "$DIR" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' -o -name '*.json' \) -newer "$DLL")" ]; then
  dotnet build "$DIR/EFacturacion.vbproj" -c Release -nologo -v q
  touch "$DLL"
fi

abierto() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

if abierto "$PORT"; then
  echo "EFacturacion: port $PORT already answers; not started again"
else
  export EFACT_LOG="${EFACT_LOG:-$PWD/efacturacion.log}"
  nohup dotnet "$DLL" "$PORT" "$HTTPS_PORT" > "$OUT/efacturacion.out" 2>&1 &
  echo $! > "$OUT/efacturacion.pid"
  for _ in $(seq 1 60); do abierto "$PORT" && break; sleep 0.5; done
  abierto "$PORT" || { cat "$OUT/efacturacion.out"; echo "EFacturacion did not start" >&2; exit 1; }
  cat "$OUT/efacturacion.out"
  echo "pid $(cat "$OUT/efacturacion.pid") (stop: kill \$(cat $OUT/efacturacion.pid))"
fi

# Mono checks server certificates against its own store: add the self-signed one there.
if [ "$HTTPS_PORT" != 0 ] && [ -f "$OUT/efacturacion.crt" ] && command -v cert-sync >/dev/null; then
  cert-sync --quiet --user "$OUT/efacturacion.crt" >/dev/null 2>&1 || cert-sync --user "$OUT/efacturacion.crt"
fi
