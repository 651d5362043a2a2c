#!/usr/bin/env bash
# Starts the SMS gateway stand-in on 127.0.0.1 and ZenviTro under Mono, pointed at it.
# Log in with user "demo", password "demo". Without a DISPLAY it runs on a virtual one (xvfb-run).
set -euo pipefail
cd "$(dirname "$0")"
PORT="${PORT:-8765}"
dotnet build ZenviTro.slnx -v q -nologo >/dev/null
mono stubs/SmsGateway/bin/Debug/net48/SmsGateway.exe "$PORT" demo demo 100 ZenviTro &
trap 'kill $! 2>/dev/null' EXIT
BIN=001_ZenviTro/src/bin/Debug/net48
# The URL_SMS setting of the built program names the stand-in.
sed -i "s#<value>http[^<]*</value>#<value>http://127.0.0.1:$PORT/</value>#" "$BIN/ZenviTro.exe.config"
export LANG=es_ES.UTF-8 MONO_IOMAP=all LD_LIBRARY_PATH="$PWD/$BIN"
if [ -n "${DISPLAY:-}" ]; then mono "$BIN/ZenviTro.exe"; else xvfb-run -a mono "$BIN/ZenviTro.exe"; fi
