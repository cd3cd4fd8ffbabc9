#!/usr/bin/env bash
# Starts the stand-ins of the two web services (built by the solution) under Mono, in the
# background: the licence service, which refuses every call, on localhost:8731, and the Zalrevik
# service on localhost:8732. Their pids go to .stubs/. Running it again does no harm.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
mkdir -p "$ROOT/.stubs"
for name in LicenseService ZalrevikService; do
  pidfile=$ROOT/.stubs/$name.pid
  if [ -f "$pidfile" ] && kill -0 "$(cat "$pidfile")" 2>/dev/null; then continue; fi
  nohup mono "$ROOT/stubs/$name/bin/Debug/net48/$name.exe" >"$ROOT/.stubs/$name.log" 2>&1 &
  echo $! >"$pidfile"
done
for port in 8731 8732; do
  for _ in $(seq 30); do (exec 3<>"/dev/tcp/localhost/$port") 2>/dev/null && break; sleep 1; done
done
cat "$ROOT"/.stubs/*.log
