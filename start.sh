#!/usr/bin/env bash
# Starts Auti after `dotnet build src/Auti.vbproj`. Under Mono the folder that Form1 builds from
# CommonApplicationData keeps its backslashes, so the databases are files of that name in /usr.
# Each one that is missing is created from its schema; existing ones are left as they are.
cd "$(dirname "$0")"
baze='/usr/share\Drabera d.o.o.\DrabeRauriranje'
[ -e "$baze\Auti.db" ] || sqlite3 "$baze\Auti.db" < src/Auti.sql
[ -e "$baze\Baza.db" ] || sqlite3 "$baze\Baza.db" < stubs/Baza.sql
exec mono src/bin/Debug/net48/Auti.exe "$@"
