#!/usr/bin/env bash
# COM port stand-in: for each COM name given, socat makes a pseudo-terminal and links it under that
# name in the working folder (Mono opens PortName "COM3" as that path); the command after "--" runs
# with modemlines.so preloaded, so DTR and RTS can be set; each change goes to $MODEMLINES_LOG.
# Usage: stubs/comports.sh COM3 [COM12 ...] -- command [args]
set -eu
here=$(cd "$(dirname "$0")" && pwd)
gcc -shared -fPIC -O2 -o "$here/modemlines.so" "$here/modemlines.c" -ldl
pids=()
trap 'kill "${pids[@]}" 2>/dev/null || true' EXIT
while [ "$1" != "--" ]; do
  rm -f "$1"
  socat pty,raw,echo=0,link="$PWD/$1" pty,raw,echo=0 & pids+=($!)
  while [ ! -e "$1" ]; do sleep 0.1; done
  shift
done
shift
export MODEMLINES_LOG="${MODEMLINES_LOG:-$PWD/modemlines.log}"
LD_PRELOAD="$here/modemlines.so" "$@"
