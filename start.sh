#!/usr/bin/env bash
# Builds the program and starts it under Mono (under Xvfb when no display is set).
set -euo pipefail
cd "$(dirname "$0")"
bash deps.sh
dotnet build src -nologo -v q
x=(); [ -n "${DISPLAY:-}" ] || x=(xvfb-run -a)
MONO_IOMAP=all exec "${x[@]}" mono src/bin/Debug/net48/RobotSettingTool.exe
