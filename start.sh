#!/usr/bin/env bash
# Builds the client and starts it under Mono.
cd "$(dirname "$0")" || exit 1
export MONO_IOMAP=all DOTNET_NOLOGO=1
dotnet build 001_ELMEVEX/src/App.vbproj -v q || exit 1
exec mono 001_ELMEVEX/src/bin/Debug/net48/ELMEVEX.exe "$@"
