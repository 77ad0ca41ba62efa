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
# Runs shard $1 of the classes in a fresh copy of the run folders.
shard() {
    rm -rf "${work:?}/$1"; mkdir -p "$work/$1/tmp"
    cp -r bin db Reports Templates config resources "$work/$1/"
    args=(); i=0
    for c in $classes; do
        [ $((i % shards)) -ne "$1" ] || args+=(-class "$c")
        i=$((i + 1))
    done
    (cd "$work/$1" && TMPDIR="$work/$1/tmp" xvfb-run -a -n $((100 + 10 * $1)) mono "$runner" bin/DataLayer.Tests.dll -noshadow "${args[@]}" > "$work/$1.log" 2>&1 || true)
}
for k in $(seq 0 $((shards - 1))); do
    shard "$k" &
done
wait
for k in $(seq 0 $((shards - 1))); do
    # Mono now and then aborts while it unloads the runner's test domain, before the summary: such a run goes once more.
    grep -qE "Total: [0-9]+" "$work/$k.log" || { cat "$work/$k.log"; shard "$k"; }
    count "$(cat "$work/$k.log")" "DataLayer.Tests (shard $k)"
done

for dll in bin/*.Tests.dll; do
    [ "$dll" != bin/DataLayer.Tests.dll ] || continue
    log=$(mktemp)
    xvfb-run -a mono "$runner" "$dll" -noshadow > "$log" 2>&1 || true
    grep -qE "Total: [0-9]+" "$log" || { cat "$log"; xvfb-run -a mono "$runner" "$dll" -noshadow > "$log" 2>&1 || true; }
    out=$(cat "$log"); rm -f "$log"
    count "$out" "$dll"
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
