#!/usr/bin/env bash
# Builds every part in Security.slnx, then runs each part's tests under Mono and Xvfb.
# Ends with the line "N passed, F failed"; exits 1 when a build breaks or a test fails.
set -u
cd "$(dirname "$0")"
export LANG=ja_JP.UTF-8 MONO_IOMAP=all
runner=$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
passed=0 failed=0
dotnet build Security.slnx -nologo -v q || failed=1
for proj in $(grep -o 'tests/[^"]*\.vbproj' Security.slnx); do
    name=$(basename "$proj" .vbproj)
    # A run that ends without its summary (Mono hung or crashed; seen rarely), or that could not
    # reach its Xvfb display (seen once), is run once more.
    for try in 1 2; do
        out=$(timeout 3600 xvfb-run -a mono "$runner" "$(dirname "$proj")/bin/Debug/net48/$name.dll" 2>&1)
        echo "$out"
        sum=$(echo "$out" | grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' | tr -dc '0-9,')
        [ -n "$sum" ] && ! grep -q 'Could not open display' <<< "$out" && break
        echo "$name: no summary or no display (run $try)"
    done
    if [ -z "$sum" ]; then failed=$((failed + 1)); continue; fi
    IFS=, read -r total errors fails skipped <<< "$sum"
    passed=$((passed + total - errors - fails - skipped))
    failed=$((failed + errors + fails))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
