#!/usr/bin/env bash
# Builds MouseMeter and starts it under Mono, with what Windows would give it.
set -e
cd "$(dirname "$0")"
dotnet build src -c Release -nologo -v q
out=src/bin/Release/net48
# Windows always has this key, and Load reads it; Mono's registry starts without it.
mkdir -p "$HOME/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/run"
# Run through the runtime named after the program, so that a second copy finds the first by name.
cp -u "$(readlink -f "$(command -v mono)")" "$out/MouseMeter"
export LANG=pl_PL.UTF-8 MONO_IOMAP=all TEMP="${TEMP:-${TMPDIR:-/tmp}}"
exec "$out/MouseMeter" "$out/MouseMeter.exe" "$@"
