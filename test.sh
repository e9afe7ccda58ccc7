#!/usr/bin/env bash
# Builds the program, its stand-ins and its tests, and runs the tests under Mono. It needs an X
# display (DISPLAY), such as Xvfb's. The summary decides: Mono may still complain while the
# test's UI thread is ended at exit.
set -e
cd "$(dirname "$0")"
dotnet build tests/Tests.vbproj
mkdir -p .run
bash stubs/mono-config.sh .run/mono.config
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
MONO_CONFIG=$PWD/.run/mono.config http_proxy=http://127.0.0.1:8089 mono "$packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Debug/net48/Tests.dll -noappdomain "$@" > .run/tests.log 2>&1 || true
grep -v "^  at \|^System.Threading.ThreadAbortException" .run/tests.log
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/\1 \2 \3/p' .run/tests.log | awk '{ print $1 - $2 - $3 " passed, " $2 + $3 " failed"; exit !($1 > 0 && $2 + $3 == 0) } END { if (NR == 0) exit 1 }'
