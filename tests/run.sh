#!/usr/bin/env bash
# Builds and runs the tests under Xvfb. Mono's registry lives in $HOME, so the tests get a fresh
# HOME holding the Run key that Windows always has. Mono's test host hangs under pl_PL.UTF-8, so
# LANG is C.UTF-8; the tests set the pl-PL culture themselves. Xvfb runs with -noreset: else it
# resets whenever its last client (such as one xdotool call) leaves, and a client starting then fails.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/MouseMeter.Tests -nologo -v q
export HOME=$(mktemp -d) TEMP=$(mktemp -d) LANG=C.UTF-8 MONO_IOMAP=all
mkdir -p "$HOME/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/run"
xvfb-run -a -s "-noreset -screen 0 1280x1024x24" dotnet test tests/MouseMeter.Tests --no-build "$@"
