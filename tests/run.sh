#!/usr/bin/env bash
# Builds the suite and runs the tests under Mono and Xvfb with a HOME of their own (registry and
# %LocalAppData% included); ends with one line "N passed, N failed".
set -o pipefail
cd "$(dirname "$0")/.." || exit 2
dotnet build BasicFileLocker.slnx -nologo -v q && dotnet build tests/Tests.vbproj -nologo -v q || exit 1
runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe)
home=$(mktemp -d)
HOME=$home MONO_IOMAP=all xvfb-run -a mono "$runner" out/tests/Tests.dll -noappdomain -parallel none -noshadow | tee "$home/log"
code=$?
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$home/log" | tail -1 |
  { read -r total errors failed skipped && echo "$((total - errors - failed - skipped)) passed, $((failed + errors)) failed, $skipped skipped"; }
rm -rf "$home"
exit $code
