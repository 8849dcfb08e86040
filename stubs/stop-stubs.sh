#!/usr/bin/env bash
# Stops the stand-ins that start-stubs.sh started. Usage: stubs/stop-stubs.sh [DIR]
dir=${1:-/tmp/gmail-stub}
[ -f "$dir/webapi.pid" ] && kill "$(cat "$dir/webapi.pid")" 2>/dev/null
[ -f "$dir/dovecot.conf" ] && doveadm -c "$dir/dovecot.conf" stop 2>/dev/null
exit 0
