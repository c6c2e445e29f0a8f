#!/bin/bash
# Starts the SSH stand-in, builds CiscoGUI and starts it from its output folder, where hosts.xml is.
# ./test.sh installs what this needs.
set -e
cd "$(dirname "$0")"
stubs/ssh-host
dotnet build src/CiscoGUI.vbproj
cd src/bin/Debug/net48
exec mono CiscoGUI.exe
