#!/usr/bin/env bash
# Stand-in for the LED controller that Live-Preview sends TPM2 frames to over a serial port: a
# pseudo-terminal made with socat and linked at $LED_CONTROLLER_PORT (default /dev/ttyUSB0), where
# the program's port list finds it; every byte that arrives there is recorded in
# $LED_CONTROLLER_OUT. ptyioctl.c, built here and loaded with LD_PRELOAD into the command, lets
# Mono's SerialPort.Open go through on a pseudo-terminal.
# Usage: bash stubs/led-controller.sh COMMAND [ARGS...]   (the stand-in lives as long as COMMAND)
set -eu
here=$(cd "$(dirname "$0")" && pwd)
export LED_CONTROLLER_PORT=${LED_CONTROLLER_PORT:-/dev/ttyUSB0}
export LED_CONTROLLER_OUT=${LED_CONTROLLER_OUT:-${TMPDIR:-/tmp}/led-controller.bin}
lib=${TMPDIR:-/tmp}/ptyioctl.so
gcc -shared -fPIC -O2 -o "$lib" "$here/ptyioctl.c" -ldl

rm -f "$LED_CONTROLLER_OUT"
socat -u PTY,link="$LED_CONTROLLER_PORT",rawer,wait-slave CREATE:"$LED_CONTROLLER_OUT" &
trap 'kill $(jobs -p) 2>/dev/null' EXIT
until [ -e "$LED_CONTROLLER_PORT" ]; do sleep 0.1; done
# Holds the slave side open, so that socat lives on while the program opens and closes the port.
sleep infinity < "$LED_CONTROLLER_PORT" &
until [ -e "$LED_CONTROLLER_OUT" ]; do sleep 0.1; done   # socat is then passing bytes on
LD_PRELOAD="$lib${LD_PRELOAD:+:$LD_PRELOAD}" "$@"
