#!/usr/bin/env bash
# Installs what the program and its tests need under Mono, when it is missing.
set -euo pipefail
need=(mono-devel libmono-system-windows-forms4.0-cil xvfb xauth fonts-ipafont-gothic)
missing=()
for p in "${need[@]}"; do
  dpkg -s "$p" >/dev/null 2>&1 || missing+=("$p")
done
if [ ${#missing[@]} -gt 0 ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y "${missing[@]}"
fi
