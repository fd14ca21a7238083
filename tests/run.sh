#!/usr/bin/env bash
# Builds the program, the stand-ins and the tests, then runs the tests with NUnit's console runner
# under mono and xvfb-run, with a HOME of their own so the user's stored settings stay untouched.
set -e
cd "$(dirname "$0")/.."
for project in stubs/StoreServer stubs/notepad stubs/StubSetup tests; do
  dotnet build "$project" -nologo -v q
done
# Mono finds notepad.exe on PATH only when it is marked executable.
chmod +x stubs/notepad/bin/notepad.exe
runner="$HOME/.nuget/packages/nunit.consolerunner/3.16.3/tools/nunit3-console.exe"
test_home=$(mktemp -d)
HOME="$test_home" MONO_IOMAP=all PATH="$PWD/stubs/notepad/bin:$PATH" xvfb-run -a -s "-screen 0 1600x1200x24" \
  mono "$runner" tests/bin/iTuneCommentReader.Tests.dll --result=tests/TestResult.xml "$@"
