#!/bin/sh
# Stand-in for the game engine that dlaunch starts (the engine itself is another program and is
# not rebuilt here). It writes the arguments it was started with, one a line, to engine.log
# beside this script, where a user or a test can read them.
printf '%s\n' "$@" > "$(dirname "$0")/engine.log"
