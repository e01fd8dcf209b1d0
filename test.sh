#!/bin/sh
# Builds the program and its tests, then runs every test under a virtual X display.
# Arguments go to the xunit console runner (e.g. -method "*Form9*").
set -e
cd "$(dirname "$0")"
dotnet build tests/XP.Tests/XP.Tests.vbproj -nologo -v q -clp:ErrorsOnly
root=$PWD
# The runner works in the test assembly's folder: the tests lay their files there.
export LANG=ja_JP.UTF-8 PATH="$root/stubs:$PATH"
exec xvfb-run -a mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" \
  "$root/tests/XP.Tests/bin/Debug/net48/XP.Tests.dll" -noshadow "$@"
