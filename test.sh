#!/usr/bin/env bash
# Builds everything and runs every test under Mono, with a virtual display for the windows.
set -euo pipefail
cd "$(dirname "$0")"
export LANG=es_ES.UTF-8 MONO_IOMAP=all DOTNET_CLI_UI_LANGUAGE=en
# Mono finds the native stand-in of user32 and winmm (stubs/native) beside the tests.
export LD_LIBRARY_PATH="$PWD/tests/ZenviTro.Tests/bin/Debug/net48${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
# The tests keep their (Mono) registry in a home of their own, not the user's.
TEST_HOME="$(mktemp -d)"
trap 'rm -rf "$TEST_HOME"' EXIT
timeout 1800 xvfb-run -a --server-args="-screen 0 1280x1024x24" dotnet test ZenviTro.slnx "$@" -- RunConfiguration.EnvironmentVariables.HOME="$TEST_HOME"
