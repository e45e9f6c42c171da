#!/usr/bin/env bash
# Builds MibiKat and the stand-in catalogue server, starts the server on 127.0.0.1:8091, points the
# ISBN look-up at it in Konf/MibiKat.cfg and starts the program under Mono.
set -e
cd "$(dirname "$0")"
command -v mono >/dev/null && command -v xvfb-run >/dev/null && command -v sqlite3 >/dev/null ||
  { apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb sqlite3; }
dotnet build src/MibiKat.vbproj -nologo -v q
dotnet build stubs/Katalog/Katalog.vbproj -nologo -v q
mono stubs/Katalog/bin/Debug/net48/Katalog.exe 8091 &
trap "kill $!" EXIT
bin=src/bin/Debug/net48
mkdir -p $bin/Konf
[ -f $bin/Konf/MibiKat.cfg ] || echo "Datenbank = $PWD/$bin/Data/MikroBibN.accdb" > $bin/Konf/MibiKat.cfg
sed -i '/^Internet/d' $bin/Konf/MibiKat.cfg
printf '%s\n' "InternetSuche = http://127.0.0.1:8091/opac.html?action=search&isbn=" \
  "InternetMedium = http://127.0.0.1:8091/ajax.php?action=mab2&medid=" >> $bin/Konf/MibiKat.cfg
MONO_IOMAP=all LANG=de_AT.UTF-8 mono $bin/MibiKat.exe
