#!/usr/bin/env bash
# Builds the solution and runs every test project under Mono; ends with "N passed, N failed".
set -euo pipefail
cd "$(dirname "$0")"
export FONTCONFIG_FILE="$PWD/fonts/fonts.conf"   # Windows Japanese font names -> IPA fonts (fonts/fonts.conf)
dotnet build Enterprise.sln -nologo -v q || dotnet build Enterprise.sln -nologo -v q   # once more after a parallel copy race into bin/
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all
passed=0; failed=0; total=0
for proj in tests/*/*.Tests.vbproj; do
  name=$(basename "$proj" .vbproj)
  dll="$(dirname "$proj")/bin/$name.dll"
  out=$(timeout 600 xvfb-run -a mono "$runner" "$dll" -noappdomain -parallel none 2>&1 || true)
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
