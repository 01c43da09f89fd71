#!/bin/sh
# Stand-in for SQL Server: starts it (stubs/SqlServer over stubs/SqlEngine, built by the solution build) in the
# background and sets what a client needs. `. stubs/start-sqlserver.sh` exports the variables; run as a command it
# prints them (eval "$(sh stubs/start-sqlserver.sh)"). Settings: SQLSTUB_PORT (14330), SQLSTUB_DATA
# (/var/tmp/sqlserver-stub: databases, server.log, server.pid, ntlm_user), SQLSTUB_USER (the Windows account of
# Integrated Security; the current user), SQLSTUB_TRACE=1 (log every batch). Stop: sh stubs/stop-sqlserver.sh
_sq_stubs=$(cd "$(dirname "${BASH_SOURCE:-$0}")" 2>/dev/null && pwd)
[ -d "$_sq_stubs/odbc" ] || _sq_stubs=$(pwd)/stubs
_sq_data=${SQLSTUB_DATA:-/var/tmp/sqlserver-stub}
mkdir -p "$_sq_data"
# Mono's SqlClient needs a GSSAPI credential for Integrated Security: gss-ntlmssp reads it from NTLM_USER_FILE
printf 'WORKGROUP:%s:stand-in\n' "$(id -un)" > "$_sq_data/ntlm_user"
export ODBCSYSINI="$_sq_stubs/odbc" FREETDSCONF="$_sq_stubs/odbc/freetds.conf" NTLM_USER_FILE="$_sq_data/ntlm_user"
_sq_dll=$(ls -t "$_sq_stubs"/SqlServer/bin/*/net10.0/SqlServer.dll 2>/dev/null | head -n 1)
if [ -f "$_sq_data/server.pid" ] && kill -0 "$(cat "$_sq_data/server.pid")" 2>/dev/null; then
	echo "SQL Server stand-in already running (pid $(cat "$_sq_data/server.pid"))" >&2
elif [ -z "$_sq_dll" ]; then
	echo "SQL Server stand-in not built: dotnet build stubs/SqlServer/SqlServer.vbproj" >&2
else
	SQLSTUB_DATA="$_sq_data" nohup dotnet "$_sq_dll" > "$_sq_data/server.log" 2>&1 &
	echo $! > "$_sq_data/server.pid"
	_sq_i=0
	while [ $_sq_i -lt 150 ] && ! grep -q '^listening' "$_sq_data/server.log" && kill -0 "$(cat "$_sq_data/server.pid")" 2>/dev/null; do
		sleep 0.2; _sq_i=$((_sq_i + 1))
	done
	if grep -q '^listening' "$_sq_data/server.log"; then
		echo "SQL Server stand-in: $(grep '^listening' "$_sq_data/server.log")" >&2
	else
		echo "SQL Server stand-in did not start:" >&2; cat "$_sq_data/server.log" >&2
	fi
fi
printf 'export ODBCSYSINI=%s\nexport FREETDSCONF=%s\nexport NTLM_USER_FILE=%s\n' "$ODBCSYSINI" "$FREETDSCONF" "$NTLM_USER_FILE"
unset _sq_stubs _sq_data _sq_dll _sq_i
