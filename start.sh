#!/usr/bin/env bash
# Builds BelnoRia and the gateway stand-in (stubs/SOAPServer), starts the stand-in, waits until it
# answers, runs the program under Mono (under Xvfb where there is no display) and stops the
# stand-in when the window closes.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/BelnoRia.vbproj -nologo -v q -clp:ErrorsOnly
dotnet build stubs/SOAPServer/SOAPServer.vbproj -nologo -v q -clp:ErrorsOnly
dotnet stubs/SOAPServer/bin/Debug/net10.0/SOAPServer.dll &
gateway=$!
trap 'kill $gateway 2>/dev/null' EXIT
until curl -s -o /dev/null http://127.0.0.1:5080/SOAPServer; do
  kill -0 $gateway
  sleep 0.5
done
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then
  mono src/bin/Debug/net48/BelnoRia.exe
else
  xvfb-run -a mono src/bin/Debug/net48/BelnoRia.exe
fi
