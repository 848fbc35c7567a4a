# Starts what the program needs on this machine; use it as: source scripts/services.sh
#  - PostgreSQL 15 (Debian cluster 15/main), service account postgres/postgres, SQL login sa/sa (a superuser role);
#  - the SQL Server stand-in (stubs/SqlServer) on 127.0.0.1:1433, log in /tmp/sqlserver.log;
#  - the program's database Zalvavia, made from src/Database.sql when missing.
ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
pgq() { runuser -u postgres -- psql -Atqc "$1"; }
pg_lsclusters -h | grep -q '^15 *main ' || pg_createcluster 15 main >/dev/null
pg_lsclusters -h | grep -q '^15 *main .*online' || pg_ctlcluster 15 main start
until pg_isready -q -h 127.0.0.1; do sleep 0.5; done
pgq "ALTER USER postgres PASSWORD 'postgres'"
[ "$(pgq "SELECT 1 FROM pg_roles WHERE rolname='sa'")" = 1 ] || pgq "CREATE ROLE sa LOGIN SUPERUSER PASSWORD 'sa'"
export ZALVAVIA_PG="Host=127.0.0.1;Port=5432;Username=postgres;Password=postgres"
SQLSERVER="$ROOT/stubs/SqlServer/bin/Release/net10.0/SqlServer"
listening() { (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; }
if ! listening; then
  dotnet build -c Release -nologo -v q "$ROOT/stubs/SqlServer/SqlServer.vbproj" >/tmp/sqlserver-build.log 2>&1 || { cat /tmp/sqlserver-build.log; return 1; }
  nohup "$SQLSERVER" >/tmp/sqlserver.log 2>&1 &
  for _ in $(seq 60); do listening && break; sleep 0.5; done
fi
[ "$(pgq "SELECT 1 FROM pg_database WHERE datname='Zalvavia'")" = 1 ] ||
  "$SQLSERVER" --script "$ROOT/src/Database.sql" --database Zalvavia || { pgq 'DROP DATABASE IF EXISTS "Zalvavia"'; return 1; }
