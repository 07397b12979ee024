#!/bin/bash
# Plain stand-in for the ALIBE robot, a device that is not rebuilt here. It makes DIR/COM11,
# a pseudo-terminal link (socat), and answers each command line (ended by LF) with that
# command followed by " OK" and ended by "~". It runs COMMAND with stubs/modemlines.so
# preloaded (a pty has no modem-control lines) and stops when COMMAND ends.
# Usage: bash stubs/robot.sh DIR COMMAND...
if [ "$1" = --answer ]; then
  while IFS= read -r cmd; do printf '%s OK~' "$cmd"; done
  exit
fi
stubs=$(cd "$(dirname "$0")" && pwd)
gcc -shared -fPIC -o "$stubs/modemlines.so" "$stubs/modemlines.c" -ldl || exit 1
dir=$1
shift
mkdir -p "$dir"
socat PTY,link="$dir/COM11",raw,echo=0 EXEC:"bash $stubs/robot.sh --answer" &
robot=$!
while [ ! -e "$dir/COM11" ]; do kill -0 $robot || exit 1; sleep 0.1; done
LD_PRELOAD="$stubs/modemlines.so" "$@"
rc=$?
kill $robot
exit $rc
