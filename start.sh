#!/usr/bin/env bash
# The README's start command: installs what is missing, builds, and starts the program in its
# exe's folder under Mono, on $DISPLAY (or on a new Xvfb screen, :9, when none is set).
set -euo pipefail
cd "$(dirname "$0")"
bash .ci/setup
dotnet build src -nologo -v q
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :9 -screen 0 1280x1024x24 & export DISPLAY=:9; sleep 1
fi
cd src/bin/Debug/net48
MONO_IOMAP=all LANG=ja_JP.UTF-8 mono 健康管理帳.exe
