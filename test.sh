#!/usr/bin/env bash
# Builds the solution and runs every test project under Mono; ends with "N passed, N failed".
# ./test.sh NAME...  runs only tests/NAME.Tests, without building.
set -euo pipefail
cd "$(dirname "$0")"
export FONTCONFIG_FILE="$PWD/fonts/fonts.conf"   # Windows Japanese font names -> IPA fonts (fonts/fonts.conf)
if [ $# -eq 0 ]; then
  dotnet build Enterprise.sln -nologo -v q || dotnet build Enterprise.sln -nologo -v q   # once more after a parallel copy race into bin/
  set -- $(ls tests/*/*.Tests.vbproj | xargs -n1 basename | sed 's/\.Tests\.vbproj$//')
fi
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all
# under the runner a program's folder (Application.StartupPath) is the runner's: each test project runs a copy of the
# runner from a scratch folder of its own, with the TempDat1.mdb template, so that nothing is written beside the package
scratch=$(mktemp -d); trap 'rm -rf "$scratch"' EXIT
passed=0; failed=0; total=0
for name in "$@"; do
  name=$name.Tests
  dll="$PWD/tests/$name/bin/$name.dll"
  rm -rf "$scratch/runner"; cp -r "$(dirname "$runner")" "$scratch/runner"
  sqlite3 "$scratch/runner/TempDat1.mdb" < data-schema/TempDat1.sql
  # -noreset: Xvfb resets when its last client leaves, and GDI+'s short DPI connection can be that client just before
  # WinForms connects ("Could not open display")
  out=$(cd "$scratch/runner" && timeout 600 xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" mono ./xunit.console.exe "$dll" -noappdomain -parallel none 2>&1 || true)
  echo "$out"
  line=$(echo "$out" | grep -E "^\s+$name\s+Total:" || true)
  t=$(echo "$line" | sed -nE 's/.*Total: ([0-9]+).*/\1/p'); t=${t:-0}
  f=$(echo "$line" | sed -nE 's/.*Failed: ([0-9]+).*/\1/p')
  e=$(echo "$line" | sed -nE 's/.*Errors: ([0-9]+).*/\1/p')
  [ -n "$line" ] || { echo "$name: the runner gave no summary"; e=1; }
  total=$((total + t)); failed=$((failed + ${f:-0} + ${e:-0})); passed=$((passed + t - ${f:-0}))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$total" -gt 0 ]
