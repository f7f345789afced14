#!/bin/sh
# Stand-in game server start script (the seeded game's executable, xgspaths.relexe): runs the plain
# stand-in GameServer.exe beside it under Mono in the service's folder, handing on the command line.
cd "$(dirname "$0")" || exit 1
exec mono GameServer.exe "$@"
