#!/usr/bin/env bash
# Installs what is missing (Mono, Xvfb), builds the solution and runs every test project under Mono.
set -euo pipefail
cd "$(dirname "$0")"

need=()
command -v csharp >/dev/null 2>&1 || need+=(mono-complete)
command -v xvfb-run >/dev/null 2>&1 || need+=(xvfb)
command -v gcc >/dev/null 2>&1 || need+=(gcc)
ldconfig -p | grep -q libXtst.so.6 || need+=(libxtst6)
if [ ${#need[@]} -gt 0 ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi

dotnet build WIC.slnx -nologo -v:q -clp:ErrorsOnly

runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export MONO_IOMAP=all
passed=0; failed=0

# Prints one run's output and adds its summary line to the counts.
count() {
    echo "$1"
    line=$(echo "$1" | grep -E "Total: [0-9]+" | tail -1)
    [ -n "$line" ] || { echo "no test summary from $2"; exit 1; }
    total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
    errs=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
    fails=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
    skips=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
    passed=$((passed + total - fails - skips))
    failed=$((failed + fails + errs))
}

# DataLayer.Tests' classes each start their own stand-ins, one class at a time in a process: they run in shards side
# by side, each shard in its own copy of the run folders, with its own temp folder and display.
shards=$(nproc); [ "$shards" -le 4 ] || shards=4
work=$(mktemp -d)
trap 'rm -rf "$work"' EXIT
classes=$(csharp -r:bin/xunit.core.dll -e 'foreach (var t in System.Reflection.Assembly.LoadFrom("bin/DataLayer.Tests.dll").GetTypes()) if (!t.IsAbstract && t.GetMethods().Any(m => m.GetCustomAttributes(true).Any(a => a is Xunit.FactAttribute))) print(t.FullName);' | sort)
[ -n "$classes" ] || { echo "no test classes in bin/DataLayer.Tests.dll"; exit 1; }
for k in $(seq 0 $((shards - 1))); do
    mkdir -p "$work/$k/tmp"
    cp -r bin db Reports Templates config resources "$work/$k/"
    args=(); i=0
    for c in $classes; do
        [ $((i % shards)) -ne "$k" ] || args+=(-class "$c")
        i=$((i + 1))
    done
    (cd "$work/$k" && TMPDIR="$work/$k/tmp" xvfb-run -a -n $((100 + 10 * k)) mono "$runner" bin/DataLayer.Tests.dll -noshadow "${args[@]}" > "$work/$k.log" 2>&1 || true) &
done
wait
for k in $(seq 0 $((shards - 1))); do
    count "$(cat "$work/$k.log")" "DataLayer.Tests (shard $k)"
done

for dll in bin/*.Tests.dll; do
    [ "$dll" != bin/DataLayer.Tests.dll ] || continue
    log=$(mktemp)
    xvfb-run -a mono "$runner" "$dll" -noshadow > "$log" 2>&1 || true
    out=$(cat "$log"); rm -f "$log"
    count "$out" "$dll"
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
