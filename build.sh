#!/bin/bash
# Installs what the programs and their tests need, builds the programs into bin/ and runs the tests.
set -e
cd "$(dirname "$0")"
packages="mono-runtime mono-devel libmono-system-windows-forms4.0-cil xvfb xauth xdotool libsqlcipher0 gcc libx11-dev libxres-dev"
if ! dpkg -s $packages > /dev/null 2>&1; then
    sudo=$([ "$(id -u)" = 0 ] || echo sudo)
    $sudo apt-get update
    DEBIAN_FRONTEND=noninteractive $sudo apt-get install -y $packages
fi
dotnet build tests/Tests.vbproj
nuget=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
results=tests/bin/Debug/net48/results.xml
rm -f "$results"
xvfb-run -a mono "$nuget/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/bin/Debug/net48/Tests.dll -noshadow -noappdomain -xml "$results" || true
summary=$(grep -m1 '<assembly ' "$results")
count() { echo "$summary" | grep -o " $1=\"[0-9]*\"" | grep -o '[0-9]*'; }
passed=$(count passed); failed=$(( $(count failed) + $(count errors) ))
echo "$passed passed, $failed failed"
[ "$failed" = 0 ] && [ "$passed" -gt 0 ]
