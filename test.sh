#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono on a virtual display, with a
# fresh home folder (Mono keeps the registry in it) and fresh user folders.
set -e
cd "$(dirname "$0")"
dotnet build tests/FotoBeschriften.Tests.vbproj -nologo -v q
runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
t=$(mktemp -d)
mkdir -p "$t/home/Fotos"
export LANG=de_DE.UTF-8 HOME=$t/home USERPROFILE=$t/home XDG_CONFIG_HOME=$t/home/.config MONO_IOMAP=all
# The results file is written at the end only: a run that the program ends early fails.
timeout 900 xvfb-run -a -s "-screen 0 1600x1000x24" mono "$runner" tests/bin/Debug/net48/FotoBeschriften.Tests.dll -noshadow -xml "$t/ergebnis.xml" "$@"
test -s "$t/ergebnis.xml"
