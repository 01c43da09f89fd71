#!/usr/bin/env bash
# Creates garribex_db on the SQL Server stand-in with the installers as Windows Installer would run them
# (004 Install, then the 005 upgrade, through stubs/InstallerHost), and makes the stand-in for the Windows file
# share \\<server>\SybeRio: under MONO_IOMAP=all that path reads /<server>/SybeRio, linked here to <installDir>/SybeRio.
# Usage: bash stubs/install-db.sh <installDir> <keyword>     (the stand-in running: . stubs/start-sqlserver.sh)
set -euo pipefail
here=$(cd "$(dirname "$0")/.." && pwd)
dir=$(mkdir -p "$1" && cd "$1" && pwd)
export MONO_IOMAP=all
host="mono $here/stubs/InstallerHost/bin/Debug/net48/InstallerHost.exe"
$host "$here/004_GARRIBEXServer/src/bin/Debug/net48/GARRIBEX_Server.dll" "/keyWord=$2" "/installDir=$dir"
$host "$here/005_GARRIBEXServerUpGradeNew/src/bin/Debug/net48/GARRIBEX_ServerUpGrade_New.dll" "/installDir=$dir"
for server in localhost 127.0.0.1; do
  mkdir -p "/$server" && ln -sfn "$dir/SybeRio" "/$server/SybeRio"
done
