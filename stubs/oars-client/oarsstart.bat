#!/bin/sh
# Stand-in for the OARS client's start script: the client itself can't be had here.
# It starts a stand-in for the running client, an executable file named javaw (a copy of
# sleep, as Mono finds a process by its executable's file name) that runs for five minutes.
dir=$(mktemp -d)
cp "$(command -v sleep)" "$dir/javaw"
"$dir/javaw" 300 >/dev/null 2>&1 &
