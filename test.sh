#!/usr/bin/env bash
# Builds the program and its tests, then runs all tests under Mono (under Xvfb when no display is set).
set -euo pipefail
cd "$(dirname "$0")"
bash deps.sh
dotnet build tests/RobotSettingTool.Tests -nologo -v q
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
x=(); [ -n "${DISPLAY:-}" ] || x=(xvfb-run -a)
export MONO_IOMAP=all
status=0
"${x[@]}" mono "$runner" tests/RobotSettingTool.Tests/bin/Debug/net48/RobotSettingTool.Tests.dll -noshadow | tee /tmp/robot-setting-tool-tests.log || status=$?
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' /tmp/robot-setting-tool-tests.log |
  while read -r total errors failed skipped; do
    echo "tests: $((total - errors - failed - skipped)) passed, $((errors + failed)) failed, $skipped skipped"
  done
exit $status
