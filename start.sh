#!/usr/bin/env bash
# The README's start command: installs what is missing, builds, starts the update-server stand-in
# (stubs/) on 127.0.0.1:$UPDATE_PORT (8231 unless set) with http_proxy pointing at it, and starts
# the program in its exe's folder under Mono, on $DISPLAY (or a new Xvfb screen :9 when none is set).
set -euo pipefail
cd "$(dirname "$0")"
bash .ci/setup
dotnet build src -nologo -v q
dotnet build stubs -nologo -v q
port=${UPDATE_PORT:-8231}
mono stubs/bin/Debug/net48/UpdateServer.exe "$port" & pids=$!
trap 'kill $pids 2>/dev/null' EXIT
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :9 -screen 0 1280x1024x24 & pids="$pids $!"; export DISPLAY=:9; sleep 1
fi
cd src/bin/Debug/net48
http_proxy=http://127.0.0.1:$port MONO_IOMAP=all LANG=ja_JP.UTF-8 mono 健康管理帳.exe
