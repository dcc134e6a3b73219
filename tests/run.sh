#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono inside Xvfb,
# with the console runner beside the tests, so that the program finds its files where it starts.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build ELLEVIO.sln -v q -nologo
cd tests/ELLEVIO.Tests/bin/Debug/net48
# No test run hands a page to a real browser.
export BROWSER=true
# no-gdb-backtrace: a crash ends the runner at once, without Mono's crash dumper, which can hang.
run() { MONO_IOMAP=all MONO_DEBUG=no-gdb-backtrace xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe ELLEVIO.Tests.dll -noappdomain -parallel none "$@"; }
# Now and then libgdiplus aborts the runner with a double free in its own font code; a runner
# killed by a signal, not ended by the tests' results, runs once more.
rc=0
run "$@" || rc=$?
if [ "$rc" -ge 128 ]; then
    echo "The test runner died by signal $((rc - 128)); the tests run once more."
    rc=0
    run "$@" || rc=$?
fi
exit "$rc"
