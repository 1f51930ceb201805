#!/usr/bin/env bash
# Builds and runs the tests under Xvfb. The test host gets a HOME of its own: its Mono registry
# (the saved settings) starts empty, and it holds the Mono config that lets SerialPort open the
# pseudo-terminals that the tests make with socat for the stand-in module.
set -e
cd "$(dirname "$0")/.."
home=$(mktemp -d)
mkdir -p "$home/.mono"
cp stubs/mono-config "$home/.mono/config"
xvfb-run -a dotnet test tests/HMP300.Tests -e HOME="$home" "$@"
