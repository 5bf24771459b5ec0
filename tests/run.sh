#!/usr/bin/env bash
# Builds src/, stubs/ and tests/ together and runs the tests under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build Lace.slnx -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export XDG_CONFIG_HOME="$(mktemp -d)" MONO_IOMAP=all
xvfb-run -a mono "$runner" tests/bin/Debug/Forms.Tests.dll -parallel none "$@"
