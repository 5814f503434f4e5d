#!/bin/bash
# Stands in for SQL Server: starts PostgreSQL and the TDS stand-in on 127.0.0.1:1433 with src/schema.sql.
# Run as root on Debian with postgresql installed; does nothing if port 1433 already answers.
set -e
here="$(cd "$(dirname "$0")" && pwd)"
answers() { (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; }
answers && exit 0
pg_ctlcluster 15 main start >/dev/null 2>&1 || pg_ctlcluster 15 main status >/dev/null
su postgres -c "psql -qtAc \"select 1 from pg_roles where rolname = 'root'\"" | grep -q 1 ||
  su postgres -c "psql -qc 'create role root superuser login'"
dotnet build "$here/SqlServer.vbproj" -c Release -o "$here/bin/run" -v q -nologo >/dev/null
nohup dotnet "$here/bin/run/SqlServer.dll" 1433 "Host=/var/run/postgresql;Username=root" "$here/../../src/schema.sql" \
  >/tmp/sqlserver-standin.log 2>&1 &
for i in $(seq 1 60); do answers && exit 0; sleep 0.5; done
echo "SQL Server stand-in did not start; see /tmp/sqlserver-standin.log" >&2
exit 1
