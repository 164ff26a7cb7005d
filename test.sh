#!/usr/bin/env bash
# Builds Generare CP, AUTOUPDATE and their tests, then runs every test under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build GenerareCP/tests
dotnet build AUTOUPDATE/tests
export MONO_IOMAP=all
timeout 1800 xvfb-run -a mono GenerareCP/tests/bin/Debug/net48/xunit.console.exe \
  GenerareCP/tests/bin/Debug/net48/GenerareCP.Tests.exe AUTOUPDATE/tests/bin/Debug/net48/AUTOUPDATE.Tests.dll
