#!/usr/bin/env bash
# Starts the Admin site on http://localhost:8080/: installs what is missing, starts PostgreSQL
# with the database (a fresh one for the tests), builds, and starts fastcgi-mono-server4 behind nginx.
#   ./site.sh start   serves the site until stopped (Ctrl+C)
#   ./site.sh test    runs the tests against it, then stops it
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
URL=http://localhost:8080/Admin

if ! which fastcgi-mono-server4 nginx llvm-rc pg_ctlcluster >/dev/null; then
	apt-get update -qq
	DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-devel mono-fastcgi-server4 nginx llvm postgresql >/dev/null
fi

HOSTPID=/tmp/appadmin-fastcgi.pid
stop_host() {
	nginx -p "$ROOT/" -c host/nginx.conf -s stop 2>/dev/null || true
	if [ -f $HOSTPID ]; then
		kill "$(cat $HOSTPID)" 2>/dev/null || true
		rm -f $HOSTPID
	fi
}
stop_host

pg_ctlcluster 15 main status >/dev/null || pg_ctlcluster 15 main start
admin() { (cd / && runuser -u postgres -- psql -q -tA -v ON_ERROR_STOP=1 -c "$1"); }
# A start keeps the database and its rows where there is one
if [ "${1:-}" != start ] || [ -z "$(admin "SELECT 1 FROM pg_database WHERE datname = 'appadmin'")" ]; then
	admin "DROP DATABASE IF EXISTS appadmin WITH (FORCE)"
	admin "DROP ROLE IF EXISTS appadmin"
	admin "CREATE ROLE appadmin LOGIN PASSWORD 'appadmin'"
	admin "CREATE DATABASE appadmin OWNER appadmin"
	PGPASSWORD=appadmin psql -q -v ON_ERROR_STOP=1 -h localhost -U appadmin -d appadmin -f src/App_Data/schema.sql
fi

dotnet build src/App.vbproj -nologo -v q

fastcgi-mono-server4 /applications=/:"$ROOT/src" /socket=tcp:127.0.0.1:9000 >/tmp/appadmin-fastcgi.log 2>&1 &
HOST=$!
echo $HOST >$HOSTPID
trap stop_host EXIT
nginx -p "$ROOT/" -c host/nginx.conf
for i in $(seq 60); do
	curl -sf -o /dev/null "$URL/ApplicationDetailsview.aspx" && break
	sleep 1
done

case "${1:-}" in
start)
	echo "$URL/ApplicationDetailsview.aspx?ApplicationID=1"
	echo "$URL/Cus_View_CompanyApplicationServiceslist.aspx"
	wait $HOST ;;
test)
	dotnet test tests/AppTests.vbproj -nologo ;;
*)
	echo "usage: $0 start|test" >&2
	exit 2 ;;
esac
