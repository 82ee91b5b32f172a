#!/bin/sh
# Builds both parts and runs every test assembly under Mono against the stand-in console
# (stubs/console.py), all inside one private network namespace. Exits non-zero on any failure.
set -e
cd "$(dirname "$0")"
dotnet build Weltera.Tests/Weltera.Tests.csproj -nologo -v q
dotnet build AvaConfig.Tests/AvaConfig.Tests.vbproj -nologo -v q

exec unshare -n sh -c '
  ip link set lo up
  export CONSOLE_PORT=2121 CONSOLE_NICK=StandInBox
  export CONSOLE_ROOT=$(mktemp -d) CONSOLE_LOG=$(mktemp) MONO_REGISTRY_PATH=$(mktemp -d)
  /usr/bin/python3 -u stubs/console.py --port $CONSOLE_PORT --nickname $CONSOLE_NICK --root $CONSOLE_ROOT > $CONSOLE_LOG 2>&1 &
  CONSOLE=$!
  trap "kill $CONSOLE" EXIT
  until grep -q "^Stand-in console on" $CONSOLE_LOG; do sleep 0.2; done
  RUNNER=$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
  STATUS=0
  for t in Weltera.Tests/bin/Debug/net48/Weltera.Tests.dll AvaConfig.Tests/bin/Debug/net48/AvaConfig.Tests.dll; do
    # A message box would wait for ever under Xvfb: the timeout turns that into a failure.
    (cd $(dirname $t) && xvfb-run -a timeout 600 mono $RUNNER $(basename $t)) || STATUS=1
  done
  exit $STATUS
'
