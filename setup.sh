#!/usr/bin/env bash
# Installs what a new machine lacks to build, run and test the project. Safe to run again.
set -euo pipefail
need=()
for p in mono-complete xvfb xauth; do
  dpkg -s "$p" >/dev/null 2>&1 || need+=("$p")
done
# scanner: pages drawn and read with System.Drawing (Mono's libgdiplus) and a TrueType font
for p in libgdiplus fonts-dejavu-core; do dpkg -s "$p" >/dev/null 2>&1 || need+=("$p"); done
if [ ${#need[@]} -gt 0 ]; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -q
  apt-get install -y -q --no-install-recommends "${need[@]}"
fi
