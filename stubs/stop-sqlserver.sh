#!/bin/sh
# Stand-in for SQL Server: stops the stand-in started by stubs/start-sqlserver.sh (pid file in its data folder).
_sq_data=${SQLSTUB_DATA:-/var/tmp/sqlserver-stub}
if [ -f "$_sq_data/server.pid" ]; then
	kill "$(cat "$_sq_data/server.pid")" 2>/dev/null && echo "SQL Server stand-in stopped"
	rm -f "$_sq_data/server.pid"
fi
