#!/usr/bin/env bash
# Builds MibiKat and starts it under Mono.
set -e
cd "$(dirname "$0")"
command -v mono >/dev/null && command -v xvfb-run >/dev/null && command -v sqlite3 >/dev/null ||
  { apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb sqlite3; }
dotnet build src/MibiKat.vbproj -nologo -v q
MONO_IOMAP=all LANG=de_AT.UTF-8 mono src/bin/Debug/net48/MibiKat.exe
