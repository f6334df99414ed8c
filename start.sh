#!/usr/bin/env bash
# Builds the program and the stand-in, starts the stand-in on 127.0.0.1:${PORT:-8765}, points
# config lines 66 to 70 of the built program at it and starts the program (under Xvfb when there
# is no display).
set -euo pipefail
cd "$(dirname "$0")"
PORT=${PORT:-8765}
dotnet build src && dotnet build stubs
(cd stubs/bin/Debug/net48 && exec mono SOv5.Stubs.exe "$PORT") &
trap 'kill $! 2>/dev/null' EXIT
B="http://127.0.0.1:$PORT"
sed -i "66s|.*|$B/tvdb\r|;67s|.*|$B/banners/\r|;68s|.*|$B/tmdb/\r|;69s|.*|$B/t/p/w154/\r|;70s|.*|$B/feeds/so\r|" src/bin/Debug/net48/data/SO2017.cfg
cd src/bin/Debug/net48
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then mono SOv5.exe; else xvfb-run -a mono SOv5.exe; fi
