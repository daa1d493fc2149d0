#!/bin/sh
# Builds the three parts and the tests, then runs the tests under Mono in a virtual display.
set -e
cd "$(dirname "$0")"
dotnet build 003_RalroDex/example/RalroDexExample.vbproj -c Release
dotnet build tests/Tests.vbproj -c Release
RUNNER="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48"
# The tests answer Mono's file dialogs, which keep their last folder in ~/.mono and hang when it
# is gone: the tests run with a home of their own.
HOME="$(mktemp -d)"
export HOME
cd tests/bin/Release/net48
# The runner runs from beside the tests, in their own process (no AppDomain): the program finds its
# files in Application.StartupPath as it does for a user, runs of other copies share no folder, and
# no AppDomain unload ends the run (there Mono could hang on its timer thread or abort in GDI+).
cp "$RUNNER"/xunit.console.exe "$RUNNER"/xunit.console.exe.config "$RUNNER"/xunit.runner.*.dll .
# -noreset: by default Xvfb resets when its last client leaves and drops the connections that come
# meanwhile, and Mono's first connections come and go before WinForms opens its own.
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" mono xunit.console.exe Tests.dll -parallel none -appdomains denied
