#!/usr/bin/env bash
# Starts the program against the stand-in server: builds both, starts the stand-in on
# 127.0.0.1:$PORT (8086 unless set), points the program's three addresses at it in the
# PokeApiNet.exe.config beside the program, and runs the program with this script's arguments.
# MONO_IOMAP lets the news cache path with its backslash (cache\news.dat) work under Mono.
set -e
export MONO_IOMAP=all
root=$(cd "$(dirname "$0")/.." && pwd)
port=${PORT:-8086}
dotnet build "$root/stubs/StandIn/StandIn.vbproj" -nologo -v q
dotnet build "$root/src/PokeApiNet.vbproj" -nologo -v q
bin="$root/src/bin/Debug/net48"
sed -i -e "s#https://pokeapi.co/api/v2/#http://127.0.0.1:$port/api/v2/#" \
       -e "s#https://beta.pokeapi.co/graphql/v1beta#http://127.0.0.1:$port/graphql/v1beta#" \
       -e "s#https://bulbagarden.net/#http://127.0.0.1:$port/news/#" \
       -e "s#http://127.0.0.1:[0-9]*/#http://127.0.0.1:$port/#" "$bin/PokeApiNet.exe.config"
mono "$root/stubs/StandIn/bin/Debug/net48/StandIn.exe" "$port" &
stand_in=$!
trap 'kill $stand_in' EXIT
mono "$bin/PokeApiNet.exe" "$@"
