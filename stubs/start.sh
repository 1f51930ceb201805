#!/usr/bin/env bash
# Starts the program with the stand-in module (ModuleStub, a device stand-in) on a serial pair
# that socat makes: the program's end is $PAIR/app, to be chosen in the port menu, the module's
# end is $PAIR/module. Arguments go to the stand-in as register=value, e.g. 1001=2200.
# HOME is set to ~/.hmp300 for both, holding the Mono config that lets SerialPort open a
# pseudo-terminal, and the program's saved settings.
set -e
cd "$(dirname "$0")/.."
dotnet build src -v q -nologo
dotnet build stubs/ModuleStub -v q -nologo
export HOME="${HMP300_HOME:-$HOME/.hmp300}"
PAIR="${PAIR:-/tmp/hmp300}"
mkdir -p "$HOME/.mono" "$PAIR"
cp stubs/mono-config "$HOME/.mono/config"
rm -f "$PAIR/app" "$PAIR/module"
socat pty,raw,echo=0,link="$PAIR/app" pty,raw,echo=0,link="$PAIR/module" &
trap 'kill $(jobs -p) 2>/dev/null' EXIT
while [ ! -e "$PAIR/module" ]; do sleep 0.1; done
mono stubs/ModuleStub/bin/Debug/net48/ModuleStub.exe "$PAIR/module" "$@" &
echo "Choose the port $PAIR/app in the program's port menu."
mono src/bin/Debug/net48/HMP300.exe
