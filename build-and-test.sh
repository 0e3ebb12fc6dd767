#!/usr/bin/env bash
# Builds the three programs, their stand-ins and the tests, then runs every test under Mono.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/Tests.vbproj
runner="$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# The tests talk only to 127.0.0.1: in a network namespace of their own, the host-name
# lookup that TCPServer listens on gives that address.
unshare -n sh -c 'ip link set lo up && exec xvfb-run -a mono "$0" tests/bin/Debug/net48/Tests.dll -parallel none -noshadow' "$runner"
