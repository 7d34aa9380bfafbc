#!/usr/bin/env bash
# Starts BelleVo as its users run it, with its stand-ins: the SQL Server stand-in on the schema and
# the sample data, and Debian's pyftpdlib as the FTP server. Then shows the log and the upload.
set -eu
root=$(cd "$(dirname "$0")" && pwd)
dotnet build -v q "$root/tests/BelleVo.Tests" > /dev/null
grep -q 'sql-w\.example' /etc/hosts || echo '127.0.0.1 sql-w.example' >> /etc/hosts
run=$(mktemp -d)
mkdir -p "$run/ftp/CALLANIX" "$run/work"
dotnet "$root/stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll" "$root/sql/AlviRex_WELLGROW.sql" "$root/stubs/SqlServer/sample-data.sql" &
sql=$!
/usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 21 -w -d "$run/ftp" -u ftpuser -P ftppass 2> "$run/ftp.log" &
ftp=$!
trap 'kill $sql $ftp' EXIT
for port in 1433 21; do
    for attempt in $(seq 100); do (exec 3<> /dev/tcp/127.0.0.1/$port) 2> /dev/null && break; sleep 0.2; done
done
cd "$run/work"
if [ -n "${DISPLAY:-}" ]; then mono "$root/src/bin/Debug/net48/BelleVo.exe"; else xvfb-run -a mono "$root/src/bin/Debug/net48/BelleVo.exe"; fi
cat 'C:\WELTERIX_TEMP\ProcessLOG.txt'
find "$run/ftp" -type f
