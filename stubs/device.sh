#!/bin/bash
# Device stand-in: sends what a push-protocol attendance device sends to a running site (bash + curl).
#   device.sh URL SN handshake [PUSHVER]      GET  cData.ashx?SN=&options=all[&pushver=]   prints the options block
#   device.sh URL SN attlog STAMP < records   POST cData.ashx?SN=&table=ATTLOG&Stamp=       PIN<TAB>time<TAB>status<TAB>verify<TAB>workcode...
#   device.sh URL SN operlog OPSTAMP < recs   POST cData.ashx?SN=&table=OPERLOG&OpStamp=    USER PIN=..., FP PIN=..., OPLOG n... lines
#   device.sh URL SN getrequest               GET  getrequest.aspx?SN=                      prints the commands waiting for the device
#   device.sh URL SN devicecmd < results      POST devicecmd.aspx?SN=                       ID=<id>&Return=<code>&CMD=<name> lines
# URL is the site root (e.g. http://127.0.0.1:8080). Every body is sent ending in a line feed, as a device sends it.
# Replies end lines with CR; they are printed with LF.
set -e
url="${1%/}" sn="$2" cmd="$3"
[ -n "$url" ] && [ -n "$sn" ] && [ -n "$cmd" ] || { sed -n '2,8p' "$0" >&2; exit 2; }

post() { # post PATH_AND_QUERY: body from stdin
    local body
    body="$(cat; echo .)"; body="${body%.}"
    [[ -z "$body" || "$body" == *$'\n' ]] || body+=$'\n'
    printf '%s' "$body" | curl -s -H 'Content-Type: text/plain' --data-binary @- "$url/$1" | tr '\r' '\n'
}

case "$cmd" in
    handshake) curl -s "$url/cData.ashx?SN=$sn&options=all${4:+&pushver=$4}" | tr '\r' '\n' ;;
    attlog)    post "cData.ashx?SN=$sn&table=ATTLOG&Stamp=${4:?stamp}" ;;
    operlog)   post "cData.ashx?SN=$sn&table=OPERLOG&OpStamp=${4:?opstamp}" ;;
    getrequest) curl -s "$url/getrequest.aspx?SN=$sn" ;;
    devicecmd) post "devicecmd.aspx?SN=$sn" ;;
    *) sed -n '2,8p' "$0" >&2; exit 2 ;;
esac
