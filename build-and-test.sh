#!/usr/bin/env bash
# Builds FamilyBookPro, FamilyBookStart, the stand-ins in stubs/ and the tests, then runs the tests
# with NUnit's console runner under Mono inside a virtual X display. The tests that start the
# program from its main form run in a process of their own, as the program does. Each run stays
# in the console's process (--inprocess): under Mono an agent process can end before it reports.
# Each run is bounded (timeout), so a test process that dies or hangs ends the script with a failure.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build FamilyBook.slnx -nologo -clp:ErrorsOnly
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
cd tests/FamilyBookPro.Tests/bin/Debug
export LANG=he_IL.UTF-8
status=0
passed=0
failed=0
# A test selection (--where "class == FamilyBookPro.Tests.StartupTests") replaces the two runs.
runs=("cat != ProgramStart" "cat == ProgramStart")
[ "${1:-}" = "--where" ] && runs=("$2")
for run in "${runs[@]}"; do
  rm -f TestResult.xml
  rc=0
  MONO_IOMAP=all timeout -k 30 600 xvfb-run -a -s "-screen 0 1600x1000x24" \
    mono "$packages/nunit.consolerunner/3.16.3/tools/nunit3-console.exe" FamilyBookPro.Tests.dll \
    --inprocess --result=TestResult.xml --labels=Before --where "$run" || rc=$?
  [ $rc -eq 0 ] || status=$rc
  summary=$(grep -so '<test-run [^>]* passed="[^>]*>' TestResult.xml || true)
  if [ -z "$summary" ]; then
    echo "The test process ($run) ended with exit $rc before reporting: it died, was killed or ran over 600 s."
    [ $status -ne 0 ] || status=1
    continue
  fi
  passed=$((passed + $(echo "$summary" | grep -o ' passed="[0-9]*"' | grep -o '[0-9]*')))
  failed=$((failed + $(echo "$summary" | grep -o ' failed="[0-9]*"' | grep -o '[0-9]*')))
done
echo "$passed passed, $failed failed"
exit $status
