#!/usr/bin/env bash
# Installs what Whrdz needs from Debian, builds it, puts its word file where it is read, and runs
# the tests under Xvfb with the dictionary stand-in from stubs/.
set -euo pipefail
cd "$(dirname "$0")"
sudo=$([ "$(id -u)" = 0 ] || echo sudo)
$sudo apt-get update -q
DEBIAN_FRONTEND=noninteractive $sudo apt-get install -y -q --no-install-recommends mono-devel \
    libmono-system-windows-forms4.0-cil libmono-system-web-extensions4.0-cil libgdiplus xvfb xauth wordnet
dotnet build tests/Whrdz.Tests.vbproj
dotnet build stubs/DictionaryStub.vbproj
# Under Mono the word file is read from /usr/share/<CompanyName>/<AssemblyName>, and the stats
# are kept in the Stats folder beside it. An installed word file keeps the words removed from it.
$sudo install -d -m 777 /usr/share/Whrdz/Whrdz/Stats
[ -f /usr/share/Whrdz/Whrdz/words.txt ] || $sudo install -m 666 src/words.txt /usr/share/Whrdz/Whrdz/
source stubs/dictionary.sh
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
log=$(mktemp)
set +e
xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/bin/Debug/net48/Whrdz.Tests.dll 2>&1 | tee "$log"
status=${PIPESTATUS[0]}
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$log" |
    while read -r total errors failed skipped; do
        echo "$((total - failed - skipped)) passed, $((failed + errors)) failed, $skipped skipped"
    done
rm -f "$log"
exit "$status"
