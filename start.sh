#!/bin/sh
# Starts the handheld program as its user does: builds it, creates the local database
# \PROGRAMMI\TALRENIA\TALRENIA.SDF (/PROGRAMMI/TALRENIA here) from src/talrenia.sql when it is
# missing, and runs it under Mono with the Italian culture and the device's backslash paths mapped.
set -e
cd "$(dirname "$0")"
dotnet build src/talrenia.vbproj -nologo -v q
if [ ! -f /PROGRAMMI/TALRENIA/TALRENIA.SDF ]; then
    mkdir -p /PROGRAMMI/TALRENIA
    sqlite3 /PROGRAMMI/TALRENIA/TALRENIA.SDF < src/talrenia.sql
fi
LANG=it_IT.UTF-8 MONO_IOMAP=all exec mono src/bin/Debug/net48/talrenia.exe
