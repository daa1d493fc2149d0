#!/bin/sh
# Builds the three parts and the tests, then runs the tests under Mono in a virtual display.
set -e
cd "$(dirname "$0")"
dotnet build 003_RalroDex/example/RalroDexExample.vbproj -c Release
dotnet build tests/Tests.vbproj -c Release
RUNNER="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# The tests answer Mono's file dialogs, which keep their last folder in ~/.mono and hang when it
# is gone: the tests run with a home of their own.
HOME="$(mktemp -d)"
export HOME
cd tests/bin/Release/net48
MONO_IOMAP=all xvfb-run -a mono "$RUNNER" Tests.dll -parallel none
