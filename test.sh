#!/bin/bash
# Builds CiscoGUI and its tests, starts the SSH stand-in and runs the tests under Mono and Xvfb.
set -e
cd "$(dirname "$0")"
need=()
for package in mono-complete xvfb xauth openssh-server; do
    dpkg -s $package >/dev/null 2>&1 || need+=($package)
done
if [ ${#need[@]} -gt 0 ]; then
    apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}"
fi
stubs/ssh-host
dotnet build tests/CiscoGUI.Tests.vbproj
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/bin/Debug/net48/CiscoGUI.Tests.dll -noshadow -parallel none
