#!/bin/bash
# Builds the SQL Server stand-in if needed, starts it in the background and waits until it listens.
# Settings: TDS_PORT [1433], TDS_LOG [/tmp/sqlserver-standin.log], MARIADB_HOST/PORT/USER/PASSWORD/DATABASE
# (see Program.vb); they are read from the environment. Does nothing if the port already answers.
set -e
HERE=$(cd "$(dirname "$0")" && pwd)
PORT=${TDS_PORT:-1433}
export TDS_LOG=${TDS_LOG:-/tmp/sqlserver-standin.log}
OUT="$HERE/bin/Release/net10.0"
DLL="$OUT/SqlServer.dll"
if (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null; then
  echo "SQL Server stand-in already listening on 127.0.0.1:$PORT (log $TDS_LOG)"; exit 0
fi
if [ ! -f "$DLL" ] || [ -n "$(find "$HERE" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$DLL")" ]; then
  dotnet build "$HERE/SqlServer.vbproj" -c Release -nologo -v q >/tmp/sqlserver-standin-build.log 2>&1 \
    || { cat /tmp/sqlserver-standin-build.log; exit 1; }
fi
nohup dotnet "$DLL" >/tmp/sqlserver-standin.out 2>&1 &
echo $! >/tmp/sqlserver-standin.pid
for i in $(seq 1 60); do
  if (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null; then
    echo "SQL Server stand-in listening on 127.0.0.1:$PORT, pid $(cat /tmp/sqlserver-standin.pid), log $TDS_LOG"; exit 0
  fi
  kill -0 "$(cat /tmp/sqlserver-standin.pid)" 2>/dev/null || break
  sleep 0.5
done
echo "SQL Server stand-in did not start:"; cat /tmp/sqlserver-standin.out; exit 1
