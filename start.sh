#!/usr/bin/env bash
# Starts the stand-in store (stubs/StoreServer), then the program with http_proxy pointed at it and
# the stand-in notepad.exe on PATH; the store stops when the program ends.
set -e
cd "$(dirname "$0")"
port=${STORE_PORT:-8765}
for project in src stubs/StoreServer stubs/notepad stubs/StubSetup; do
  dotnet build "$project" -nologo -v q >/dev/null
done
# Mono finds notepad.exe on PATH only when it is marked executable.
chmod +x stubs/notepad/bin/notepad.exe
(cd stubs/StoreServer/bin && exec mono StoreServer.exe "$port" >/dev/null) &
store=$!
trap 'kill $store 2>/dev/null' EXIT
sleep 1
export http_proxy="http://127.0.0.1:$port" MONO_IOMAP=all PATH="$PWD/stubs/notepad/bin:$PATH"
if [ -n "${DISPLAY:-}" ]; then
  mono src/bin/Debug/net48/iTuneCommentReader.exe
else
  xvfb-run -a -s "-screen 0 1600x1200x24" mono src/bin/Debug/net48/iTuneCommentReader.exe
fi
