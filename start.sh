#!/bin/sh
# Builds AvaConfig and starts it from its build folder together with the stand-in console
# (stubs/console.py), both inside one private network namespace. Needs a DISPLAY.
set -e
cd "$(dirname "$0")"
dotnet build AvaConfig/AvaConfig.vbproj -nologo -v q
BIN=AvaConfig/bin/Debug/net48
# The program dials only the connections in connections.xml: point a new one at the stand-in.
[ -f $BIN/connections.xml ] || cat > $BIN/connections.xml <<XML
<Connections>
  <Connection>
    <description>Stand-in console</description>
    <xboxip>127.0.0.1</xboxip>
    <port>2121</port>
    <path>C:</path>
    <username>xbox</username>
    <password>xbox</password>
  </Connection>
</Connections>
XML
exec unshare -n sh -c "
  ip link set lo up
  /usr/bin/python3 -u stubs/console.py > stubs/console.log 2>&1 &
  trap 'kill \$!' EXIT
  cd $BIN && MONO_IOMAP=all mono AvaConfig.exe
"
