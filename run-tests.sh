#!/usr/bin/env bash
# Builds everything, starts the SQL Server stand-in, runs every test project; last line: "N passed, N failed".
# The installer and CalbeVel tests create and drop garribex_db themselves, so each project runs on its own;
# the others get a database made by the installers (keyword in GARRIBEX_KEYWORD).
set -uo pipefail
cd "$(dirname "$0")"
export DOTNET_CLI_UI_LANGUAGE=en VSLANG=1033 LANG=ja_JP.UTF-8 MONO_IOMAP=all GARRIBEX_SERVER=localhost GARRIBEX_KEYWORD=${GARRIBEX_KEYWORD:-testkey}
export SQLSTUB_DATA=${SQLSTUB_DATA:-$(mktemp -d)}
dotnet build Suite.slnx -v q -nologo || { echo "0 passed, 1 failed"; exit 1; }
. stubs/start-sqlserver.sh >/dev/null
log=$(mktemp)
failed_runs=0
run() {
  # a test that hangs (a modal window nobody answers) is stopped after 3 minutes and counts as failed
  timeout 1800 xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test "$1" --no-build --blame-hang-timeout 180s --blame-hang-dump-type none 2>&1 | tee -a "$log"
  [ "${PIPESTATUS[0]}" -eq 0 ] || failed_runs=$((failed_runs + 1))
}
run tests/Installers.Tests/Installers.Tests.vbproj
run tests/CalbeVel.Tests/CalbeVel.Tests.vbproj
# a fresh server for the rest
bash stubs/stop-sqlserver.sh >/dev/null 2>&1
export SQLSTUB_DATA=$(mktemp -d)
. stubs/start-sqlserver.sh >/dev/null
bash stubs/install-db.sh "$(mktemp -d)/install" "$GARRIBEX_KEYWORD" >/dev/null
for t in tests/*.Tests/*.vbproj; do
  case "$t" in *Installers.Tests*|*CalbeVel.Tests*) ;; *) run "$t" ;; esac
done
bash stubs/stop-sqlserver.sh >/dev/null 2>&1
passed=$(grep -oE "Passed: +[0-9]+" "$log" | awk '{s+=$2} END {print s+0}')
failed=$(grep -oE "Failed: +[0-9]+" "$log" | awk '{s+=$2} END {print s+0}')
[ "$failed_runs" -gt 0 ] && [ "$failed" -eq 0 ] && failed=$failed_runs
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
