#!/bin/sh
# Starts NortaRex or BrideMex from bin/ under Mono, creating the Connections database from the schema when missing.
# Usage: ./run.sh NortaRex   or   ./run.sh BrideMex
cd "$(dirname "$0")/bin" || exit 1
db="${XDG_CONFIG_HOME:-$HOME/.config}/BrimeRen Remote Desktops"
mkdir -p "$db"
[ -f "$db/Connections.sdf" ] || sqlite3 "$db/Connections.sdf" < Connections.sql
MONO_IOMAP=all exec mono "$1.exe"
