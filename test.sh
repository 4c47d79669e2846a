#!/usr/bin/env bash
# Builds every project of PhotoStamper.slnx and runs all tests under Mono and Xvfb;
# ends with the line "N passed, N failed" and exits non-zero when anything failed.
set -uo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
# Settings, the recycle bin and other per-user files of the programs go to a folder of the run's own.
export XDG_DATA_HOME=$(mktemp -d)
dotnet build PhotoStamper.slnx -nologo -v:q || { echo "0 passed, 1 failed"; exit 1; }
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# The viewer lists the folder of its first argument, so the assembly is named by its full path;
# -noshadow keeps the native stand-ins beside the assemblies that load them.
timeout 1200 xvfb-run -a mono "$runner" "$PWD/tests/bin/Debug/net48/Tests.dll" -parallel none -noshadow 2>&1 | tee /tmp/photostamper-tests.log
summary=$(grep -E "Total: [0-9]+" /tmp/photostamper-tests.log | tail -1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$summary")
failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$summary")
errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$summary")
skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$summary")
if [ -z "$summary" ]; then echo "0 passed, 1 failed"; exit 1; fi
echo "$((total - failed - errors - skipped)) passed, $((failed + errors)) failed"
[ "$((failed + errors))" -eq 0 ]
