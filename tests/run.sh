#!/usr/bin/env bash
# Builds both parts and their tests, starts the stand-in servers (stubs/servers.sh) and runs each
# part's tests under Xvfb, started from the desktop folder of a new home folder of its own.
set -e
cd "$(dirname "$0")/.."
top=$PWD
for project in 001_EbayHelperMarkII/src/EbayHelperMarkII.vbproj 002_EbayHelperMarkII/src/EbayHelperMarkII.vbproj \
               tests/Part001/Part001.Tests.vbproj tests/Part002/Part002.Tests.vbproj; do
    dotnet build -nologo -v q -clp:"ErrorsOnly;NoSummary" "$project"
done
stubs/servers.sh "$(mktemp -d /tmp/ebayhelperserversXXXXXX)"
status=0
run=0
failed=0
for part in 001 002; do
    home=$(mktemp -d /tmp/ebayhelpertestXXXXXX)
    mkdir -p "$home/Desktop"
    # Like the start commands: 001 is given its folders, 002 makes its own.
    if [ $part = 001 ]; then mkdir -p "$home/Desktop/Prices" "$home/Desktop/RawItems" "$home/Desktop/Templates"; fi
    echo "Part $part:"
    (cd "$home/Desktop" && HOME=$home MONO_IOMAP=all timeout 900 xvfb-run -a nunit-console -nologo -nothread -domain=None \
        -xml="$home/TestResult.xml" "$top/tests/Part$part/bin/Debug/net48/Part$part.Tests.dll") || status=1
    counts=$(sed -n 's/.*<test-results [^>]*total="\([0-9]*\)" errors="\([0-9]*\)" failures="\([0-9]*\)".*/\1 \2 \3/p' "$home/TestResult.xml" 2>/dev/null || true)
    read -r total errors failures <<< "${counts:-0 0 0}"
    run=$((run + total))
    failed=$((failed + errors + failures))
done
echo "$((run - failed)) passed, $failed failed"
exit $status
