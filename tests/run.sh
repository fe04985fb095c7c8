#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono on a virtual screen, with HOME in
# a scratch folder so that the registry values the tests write stay there.
set -eu
cd "$(dirname "$0")"
dotnet build tests.vbproj -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
HOME="$(mktemp -d)" MONO_IOMAP=all xvfb-run -a mono "$runner" bin/Debug/net48/tests.dll -noshadow
