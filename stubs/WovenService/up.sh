#!/usr/bin/env bash
# Stand-in for the web service and its database server: loads the database (001_ELMEVEX/db/setup.sh),
# builds this host and starts it in the background unless it already listens on port 1133.
# Usage: up.sh [--fresh]   (prints the host's process id when it started one; --fresh reloads the
# database and so restarts a running host, whose connections would hold the old database's types)
cd "$(dirname "$0")/../.." || exit 1
[ "$1" = "--fresh" ] && pkill -f 'WovenService/bin/.*/WovenService.dll' && sleep 0.5
bash 001_ELMEVEX/db/setup.sh "$@" >&2 || exit 1
mkdir -p /tmp/elmevex-mail   # the mail pickup folder of the client's config
listening() { (</dev/tcp/127.0.0.1/1133) 2>/dev/null; }
listening && exit 0
dotnet build stubs/WovenService/WovenService.vbproj -v q -nologo > /tmp/elmevex-host-build.log 2>&1 \
  || { cat /tmp/elmevex-host-build.log; exit 1; }
nohup dotnet stubs/WovenService/bin/Debug/net10.0/WovenService.dll > /tmp/elmevex-host.log 2>&1 &
echo $!
for i in $(seq 1 150); do listening && exit 0; sleep 0.2; done
echo "the host did not start: see /tmp/elmevex-host.log" >&2; exit 1
