#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono inside Xvfb,
# with the console runner beside the tests, so that the program finds its files where it starts.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build ELLEVIO.sln -v q -nologo
cd tests/ELLEVIO.Tests/bin/Debug/net48
# No test run hands a page to a real browser.
export BROWSER=true
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe ELLEVIO.Tests.dll -noappdomain -parallel none "$@"
