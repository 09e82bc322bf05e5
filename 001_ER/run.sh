#!/bin/bash
# Starts ER under Mono: builds ER and the ComSpec/systeminfo stand-ins, then runs ER.exe from its
# build folder (bin/Debug/net48), where the settings' relative paths point (xml/, log/,
# ./InitPreEntry.csv, ../user, ../data, ../data2, ../input, ../output). Needs an X display (DISPLAY).
set -e
HERE="$(cd "$(dirname "$0")" && pwd)"
ROOT="$(cd "$HERE/.." && pwd)"
export DOTNET_CLI_UI_LANGUAGE=en DOTNET_NOLOGO=1
for p in "$HERE/src/ER.vbproj" "$ROOT/stubs/cmd/cmd.vbproj" "$ROOT/stubs/systeminfo/systeminfo.vbproj"; do
  out=$(dotnet build "$p" -c Debug -nologo -v q -clp:ErrorsOnly) || { echo "$out"; exit 1; }
done
# ER110 runs "%ComSpec% /c systeminfo": the stand-ins take the place of cmd.exe and systeminfo.
export ComSpec="$ROOT/stubs/cmd/bin/Debug/net48/cmd.exe"
export PATH="$PATH:$ROOT/stubs/systeminfo/bin/Debug/net48"
export MONO_IOMAP=all
cd "$HERE/src/bin/Debug/net48"
exec mono ER.exe "$@"
