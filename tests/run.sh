#!/usr/bin/env bash
# Builds TelveNor, its stand-ins and its tests, then runs the tests under a virtual display with
# a window manager (openbox, so that minimising works) and fresh per-user settings (HOME) for this run.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/TelveNor.Tests/TelveNor.Tests.vbproj
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe"
HOME="$(mktemp -d)" MONO_IOMAP=all xvfb-run -a -s "-screen 0 1024x768x24" bash -c 'openbox >/dev/null 2>&1 & exec "$@"' -- \
  mono "$runner" tests/TelveNor.Tests/bin/Debug/net48/TelveNor.Tests.dll -noshadow "$@"
