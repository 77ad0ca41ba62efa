#!/usr/bin/env bash
# Installs what is missing (Mono, Xvfb), builds the solution and runs every test project under Mono.
set -euo pipefail
cd "$(dirname "$0")"

need=()
command -v mono >/dev/null 2>&1 || need+=(mono-complete)
command -v xvfb-run >/dev/null 2>&1 || need+=(xvfb)
command -v gcc >/dev/null 2>&1 || need+=(gcc)
if [ ${#need[@]} -gt 0 ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi

dotnet build WIC.slnx -nologo -v:q -clp:ErrorsOnly

runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export MONO_IOMAP=all
passed=0; failed=0
for dll in bin/*.Tests.dll; do
    log=$(mktemp)
    xvfb-run -a mono "$runner" "$dll" -noshadow > "$log" 2>&1 || true
    out=$(cat "$log"); rm -f "$log"
    echo "$out"
    line=$(echo "$out" | grep -E "Total: [0-9]+" | tail -1)
    [ -n "$line" ] || { echo "no test summary from $dll"; exit 1; }
    total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
    errs=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
    fails=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
    skips=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
    passed=$((passed + total - fails - skips))
    failed=$((failed + fails + errs))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
