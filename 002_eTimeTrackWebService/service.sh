#!/usr/bin/env bash
# Starts and stops the importer service (part 002, eTimeTrackWebService) under Mono's mono-service.
#
#   service.sh start [web folder]...   writes the folders (if given) one a line into WebFolderPathName.txt beside
#                                      the service's exe, then starts the service in the background
#   service.sh stop                    ends it (SIGTERM to the pid in the lock file: mono-service calls OnStop)
#   service.sh status                  prints the pid, exit status 1 when it is not running
#
# Build first (bash build.sh). The lock file, working folder and output log are in run/ beside this script.
# Each web folder holds Settings.txt and DeviceInfo/. EBIO_SQL_DATA, the SQL Server stand-in's data folder (where
# <database>.db lies), is taken from the environment; if unset, App_Data in the first listed folder, as the web
# application uses when it runs from that folder.
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
exe="$here/src/bin/Debug/net48/eTimeTrackWebService.exe"
run="$here/run"
lock="$run/service.lock"

running() { [ -s "$lock" ] && kill -0 "$(cat "$lock")" 2>/dev/null; }

case "${1:-}" in
start)
    shift
    [ -f "$exe" ] || { echo "not built: $exe (run build.sh)" >&2; exit 1; }
    if running; then echo "already running, pid $(cat "$lock")" >&2; exit 1; fi
    mkdir -p "$run"
    rm -f "$lock"
    if [ $# -gt 0 ]; then
        for folder in "$@"; do (cd "$folder" && pwd); done > "$(dirname "$exe")/WebFolderPathName.txt"
    fi
    [ -s "$(dirname "$exe")/WebFolderPathName.txt" ] || { echo "no web folder listed in WebFolderPathName.txt" >&2; exit 1; }
    export MONO_IOMAP=all
    export EBIO_SQL_DATA="${EBIO_SQL_DATA:-$(head -n 1 "$(dirname "$exe")/WebFolderPathName.txt")/App_Data}"
    nohup mono-service --no-daemon -n:eTimeTrackWebService -l:"$lock" -d:"$run" "$exe" > "$run/service.log" 2>&1 < /dev/null &
    for _ in $(seq 50); do running && break; sleep 0.2; done
    running || { echo "did not start; see $run/service.log" >&2; exit 1; }
    echo "started, pid $(cat "$lock")"
    ;;
stop)
    running || { echo "not running"; exit 0; }
    pid="$(cat "$lock")"
    kill "$pid"
    for _ in $(seq 150); do kill -0 "$pid" 2>/dev/null || break; sleep 0.2; done
    if kill -0 "$pid" 2>/dev/null; then echo "pid $pid did not stop" >&2; exit 1; fi
    rm -f "$lock"
    echo "stopped"
    ;;
status)
    running || { echo "not running"; exit 1; }
    echo "running, pid $(cat "$lock")"
    ;;
*)
    echo "usage: $0 start [web folder]... | stop | status" >&2
    exit 2
    ;;
esac
