#!/bin/bash
# ./dock.sh test   builds the dock and its tests and runs the tests
# ./dock.sh start  builds the dock and starts it
set -e
cd "$(dirname "$0")"
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null || ! compgen -G "/usr/lib/*/libsqlite3.so.0" >/dev/null; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb xauth libsqlite3-0
fi
# Without a display, run on a virtual one.
on_display() { if [ -n "$DISPLAY" ]; then "$@"; else xvfb-run -a "$@"; fi; }
case "$1" in
test)
    dotnet build tests/Tests.vbproj
    packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
    on_display mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Debug/net48/Tests.dll -noappdomain ;;
start)
    dotnet build src/WindowsApplication1.vbproj
    on_display mono src/bin/Debug/net48/WindowsApplication1.exe ;;
*)
    echo "usage: $0 test|start" >&2; exit 2 ;;
esac
