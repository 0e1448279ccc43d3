#!/usr/bin/env bash
# Starts what the program needs (PostgreSQL with its data, the web-service stand-in), then the client under Mono.
cd "$(dirname "$0")" || exit 1
export MONO_IOMAP=all DOTNET_NOLOGO=1
host=$(bash stubs/WovenService/up.sh) || exit 1
dotnet build 001_ELMEVEX/src/App.vbproj -v q -nologo || exit 1
mono 001_ELMEVEX/src/bin/Debug/net48/ELMEVEX.exe "$@"; rc=$?
[ -n "$host" ] && kill "$host"
exit $rc
