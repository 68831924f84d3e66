#!/usr/bin/env bash
# Builds every part and runs the tests under Mono, with Xvfb for the dialogs.
set -eo pipefail
cd "$(dirname "$0")/.."
dotnet build CWLite.slnx
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
xvfb-run -a mono "$runner" tests/bin/Debug/net48/CWLite.Tests.dll -parallel none -noappdomain "$@"
