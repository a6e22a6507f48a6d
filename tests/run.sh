#!/usr/bin/env bash
# The test command: installs what the program and its tests need (Mono, Xvfb), builds both, runs
# the tests under Xvfb in the working folder run/, and ends with one line "N passed, N failed".
set -eu
cd "$(dirname "$0")/.."
if ! dpkg -s mono-devel xvfb xauth >/dev/null 2>&1; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-devel xvfb xauth >/dev/null
fi
dotnet build tests/ToDoList.Tests.vbproj -nologo -v q
packages="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')"
runner="${packages%/}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
mkdir -p run && cd run
status=0
timeout 1200 xvfb-run -a mono "$runner" ../tests/bin/Debug/net48/ToDoList.Tests.exe -parallel none -noshadow -xml results.xml || status=$?
sed -n 's/.*<assembly [^>]* passed="\([0-9]*\)" failed="\([0-9]*\)".*/\1 passed, \2 failed/p' results.xml | tee totals.txt
exit $status
