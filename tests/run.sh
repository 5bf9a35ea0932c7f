#!/usr/bin/env bash
# Runs every test: the C# tests, the VB tests of the libraries, then each VB test class that starts the program in
# a process of its own, since the program's start-up and its module state belong to one process, as when it runs.
cd "$(dirname "$0")/.."
rc=0
# The serial ports' stand-in (stubs/serial), so that a port linked to a pseudo-terminal opens under Mono.
gcc -shared -fPIC -o stubs/serial/modemlines.so stubs/serial/modemlines.c -ldl
export LD_PRELOAD="$PWD/stubs/serial/modemlines.so"
program="ProgramTests DatabaseSetupTests CheckCashingTests CustomerTests DeviceSetupTests DrawerAndReportTests GoldAndSalesTests LoanTests SetupAndAdminTests"
xvfb-run -a dotnet test tests/CSharpTests --no-build || rc=1
others=""
for c in $program; do others="$others&FullyQualifiedName!~VBTests.$c."; done
xvfb-run -a dotnet test tests/VBTests --no-build --filter "${others#&}" || rc=1
for c in $program; do
  xvfb-run -a dotnet test tests/VBTests --no-build --filter "FullyQualifiedName~VBTests.$c." || rc=1
done
exit $rc
