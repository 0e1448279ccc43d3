#!/usr/bin/env bash
# Builds both parts and runs all their tests; the last line is "N passed, N failed".
cd "$(dirname "$0")" || exit 1
export MONO_IOMAP=all DOTNET_NOLOGO=1 DOTNET_CLI_TELEMETRY_OPTOUT=1
mkdir -p TestResults
passed=0; failed=0

# C# part: Target and its MSTest tests.
dotnet test 002_TargetTest/TargetTest.csproj > TestResults/target.log 2>&1; rc=$?
cat TestResults/target.log
line=$(grep -E '^(Passed|Failed)!' TestResults/target.log | tail -n1)
p=$(sed -nE 's/.*Passed: *([0-9]+).*/\1/p' <<<"$line"); f=$(sed -nE 's/.*Failed: *([0-9]+).*/\1/p' <<<"$line")
[ -z "$p" ] && { p=0; f=1; }
[ "$rc" -ne 0 ] && [ "${f:-0}" -eq 0 ] && f=1
passed=$((passed + p)); failed=$((failed + f))

# Visual Basic part: the client (001_ELMEVEX/src/App.vbproj) and its NUnit tests, run under Mono against
# the web-service stand-in and a freshly loaded database.
host=$(bash stubs/WovenService/up.sh --fresh) || { echo "the database or the host did not start"; failed=$((failed + 1)); }
if dotnet build 001_ELMEVEX/test/AppTest.vbproj > TestResults/app-build.log 2>&1; then
  runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //; s:/*$::')/nunit.consolerunner/3.16.3/tools/nunit3-console.exe"
  rm -rf TestResults/nunit.xml TestResults/home TestResults/tmp; mkdir -p TestResults/home TestResults/tmp
  # The client runs with a home and temp folder of its own, so that nothing that earlier runs left there (the file
  # dialogs' last folder, registry settings, images) reaches its screens.
  HOME="$PWD/TestResults/home" TMPDIR="$PWD/TestResults/tmp" xvfb-run -a mono "$runner" 001_ELMEVEX/test/bin/Debug/net48/AppTest.dll --skipnontestassemblies --inprocess \
    --result=TestResults/nunit.xml; rc=$?
  run=$(grep -o '<test-run [^>]*>' TestResults/nunit.xml 2>/dev/null | head -n1)
  p=$(sed -n 's/.* passed="\([0-9]*\)".*/\1/p' <<<"$run"); f=$(sed -n 's/.* failed="\([0-9]*\)".*/\1/p' <<<"$run")
  [ -z "$p" ] && { p=0; f=1; echo "nunit: no counts (exit $rc)"; }
  [ "$rc" -ne 0 ] && [ "${f:-0}" -eq 0 ] && f=1
else
  grep -E 'error|Error' TestResults/app-build.log | sort -u | head -n 50
  echo "build of the client failed"; p=0; f=1
fi
passed=$((passed + p)); failed=$((failed + f))
[ -n "$host" ] && kill "$host"

echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
