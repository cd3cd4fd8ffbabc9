#!/usr/bin/env bash
# Builds everything and runs all tests under Mono and Xvfb, after starting what they use: the
# local MariaDB and the two web service stand-ins.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
cd "$ROOT"
dotnet build LORVAVEXMINETRA.slnx -nologo -v quiet
bash scripts/start-mariadb.sh
bash scripts/start-stubs.sh
RUNNER=${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe
MONO_IOMAP=all xvfb-run -a mono "$RUNNER" tests/LORVAVEXMINETRA.Tests/bin/Debug/net48/LORVAVEXMINETRA.Tests.dll --noresult "$@"
