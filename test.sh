#!/bin/bash
# Builds the site and the tests, serves the site on a fresh database and runs the tests.
set -e
cd "$(dirname "$0")"
rm -f src/App_Data/security.db
bash start.sh
trap 'bash start.sh stop' EXIT
dotnet build tests/Tests.vbproj -nologo -v q
mono "$(find ~/.nuget/packages/nunit.consolerunner/3.22.0 -name nunit3-console.exe)" tests/bin/Debug/net48/Tests.dll --noresult --inprocess
