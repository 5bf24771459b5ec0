#!/usr/bin/env bash
# Builds src/, stubs/ and tests/ together and runs the tests under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build Lace.slnx -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export XDG_CONFIG_HOME="$(mktemp -d)" MONO_IOMAP=all
results="$XDG_CONFIG_HOME/results.xml"
# Mono can fail while finalizing windows after the last test has run, so the outcome is taken
# from the results file the runner writes when the tests end.
timeout 1800 xvfb-run -a mono "$runner" tests/bin/Debug/Forms.Tests.dll -parallel none -noappdomain -xml "$results" "$@" || true
summary=$(grep -o '<assembly [^>]*>' "$results" | head -1) || summary=""
count() { sed -n "s/.* $1=\"\([0-9]*\)\".*/\1/p" <<<"$summary"; }
passed=$(count passed); failed=$(count failed); errors=$(count errors)
echo "${passed:-0} passed, ${failed:-0} failed"
[ "${passed:-0}" -gt 0 ] && [ "${failed:-1}" = 0 ] && [ "${errors:-1}" = 0 ]
