#!/usr/bin/env bash
# Starts the program on this machine: builds it and the register's stand-in server, starts that
# server on 127.0.0.1 (user name "pqtest", password "geheim") and points ServerAdresse in the
# built .exe.config at it, starts the printer's stand-in, puts stubs/ on PATH for the editor's
# stand-in and opens the main window, under xvfb-run where there is no display.
set -e
cd "$(dirname "$0")"
port=${PQ_PORT:-8765}
dotnet build src/PQVOBOnlineAbfrage.vbproj -nologo -v q
dotnet build stubs/PQServer/PQServer.vbproj -nologo -v q
bash stubs/printer.sh
mono stubs/PQServer/bin/Debug/net48/PQServer.exe "$port" pqtest geheim 120 &
trap "kill $!" EXIT
sed -i "s#<value>[^<]*/status/</value>#<value>http://127.0.0.1:$port/status/</value>#" src/bin/Debug/net48/PQVOBOnlineAbfrage.exe.config
export PATH="$PWD/stubs:$PATH"
if [ -n "$DISPLAY" ]; then mono src/bin/Debug/net48/PQVOBOnlineAbfrage.exe
else xvfb-run -a mono src/bin/Debug/net48/PQVOBOnlineAbfrage.exe; fi
