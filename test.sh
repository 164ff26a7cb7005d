#!/usr/bin/env bash
# Builds Generare CP, AUTOUPDATE and their tests, then runs every test under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build 002_GenerareCP/tests
dotnet build 001_My/tests
export MONO_IOMAP=all
timeout 1800 xvfb-run -a mono 002_GenerareCP/tests/bin/Debug/net48/xunit.console.exe \
  002_GenerareCP/tests/bin/Debug/net48/GenerareCP.Tests.exe 001_My/tests/bin/Debug/net48/AUTOUPDATE.Tests.dll
