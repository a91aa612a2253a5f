#!/usr/bin/env bash
# Starts stickerManager: builds it and the SQL Server stand-in, starts the stand-in on
# 127.0.0.1:14330 (databases made from src/Database/*.sql into data/ on the first run), then
# the program with Mono from its build folder (under xvfb-run when there is no display).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -v q stubs/SqlServer/SqlServer.vbproj
dotnet build -v q src/stickerManager.vbproj
mkdir -p data
if ! (exec 3<>/dev/tcp/127.0.0.1/14330) 2>/dev/null; then
  mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe 14330 "$PWD/data" "$PWD/src/Database" > data/SqlServer.log 2>&1 &
  trap 'kill $! 2>/dev/null' EXIT
  until grep -qs listening data/SqlServer.log; do sleep 0.5; done
fi
cd src/bin/Debug/net48
export MONO_IOMAP=all
# A language change restarts the program as a new process: the script waits for that one too, so
# the SQL Server stand-in (and Xvfb) stay up while it runs.
run='mono stickerManager.exe "$@"; while pgrep -f "^\S*mono \S*stickerManager\.exe" >/dev/null; do sleep 1; done'
if [ -z "${DISPLAY:-}" ]; then xvfb-run -a bash -c "$run" bash "$@"; else bash -c "$run" bash "$@"; fi
