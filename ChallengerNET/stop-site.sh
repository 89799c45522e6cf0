#!/usr/bin/env bash
# Stops a site started by start-site.sh: ChallengerNET/stop-site.sh [RUN_DIR]
# (default: the last one started). Ends only the nginx and fastcgi-mono-server4 it started.
set -uo pipefail
RUN_DIR="${1:-$(cat /tmp/challengernet-site.last 2>/dev/null || true)}"
if [ -z "$RUN_DIR" ] || [ ! -d "$RUN_DIR" ]; then
    echo "no run folder to stop" >&2
    exit 1
fi
if [ -f "$RUN_DIR/nginx.pid" ]; then
    kill "$(cat "$RUN_DIR/nginx.pid")" 2>/dev/null
fi
if [ -f "$RUN_DIR/fastcgi.pid" ]; then
    pid="$(cat "$RUN_DIR/fastcgi.pid")"
    kill "$pid" 2>/dev/null
    for _ in $(seq 1 20); do kill -0 "$pid" 2>/dev/null || break; sleep 0.25; done
    kill -9 "$pid" 2>/dev/null
fi
echo "stopped: $RUN_DIR"
