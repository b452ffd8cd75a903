#!/usr/bin/env bash
# Runs a command against the focus controller stand-in (stubs/FocusControllerStandIn): builds it,
# puts it behind a pseudo-terminal at /dev/ttyACM0 with socat, and stops it when the command ends.
# Mono's SerialPort.Open sets DTR and RTS through MonoPosixHelper's set_signal, which a
# pseudo-terminal refuses, so MONO_CONFIG maps that one call to libc's isatty.
# Usage: stubs/focus-controller.sh COMMAND [ARGS...]   (FOCUSER_TEMPERATURE sets degrees C)
set -e
here="$(cd "$(dirname "$0")" && pwd)"
dotnet build "$here/FocusControllerStandIn" -o "$here/FocusControllerStandIn/bin/out" >/dev/null
export FOCUSER_STANDIN="$here/FocusControllerStandIn/bin/out/FocusControllerStandIn.exe"
export MONO_CONFIG="$here/FocusControllerStandIn/bin/out/mono-config"
sed 's#^\(\s*\)\(<dllmap dll="MonoPosixHelper"\)#\1<dllmap dll="MonoPosixHelper"><dllentry dll="libc.so.6" name="set_signal" target="isatty"/></dllmap>\n\1\2#' \
    /etc/mono/config > "$MONO_CONFIG"
socat PTY,link=/dev/ttyACM0,raw,echo=0 EXEC:"mono $FOCUSER_STANDIN ${FOCUSER_TEMPERATURE:-25.5}" &
trap 'pkill -f "PTY,link=/dev/ttyACM0" || true' EXIT
while [ ! -e /dev/ttyACM0 ]; do sleep 0.1; done
"$@"
