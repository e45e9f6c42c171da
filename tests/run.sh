#!/usr/bin/env bash
# Builds MibiKat with its tests and runs them under Mono on a display of Xvfb.
set -e -o pipefail
cd "$(dirname "$0")"
command -v mono >/dev/null && command -v xvfb-run >/dev/null && command -v sqlite3 >/dev/null ||
  { apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb sqlite3; }
dotnet build MibiKat.Tests.vbproj -nologo -v q
pk=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
cd bin/Debug/net48
MONO_IOMAP=all LANG=de_AT.UTF-8 xvfb-run -a mono "$pk/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" MibiKat.Tests.dll -noshadow -parallel none |
  awk '{ print } /Total: / { gsub(",", ""); print "tests: " ($3 - $5 - $7 - $9) " passed, " ($5 + $7) " failed, " $9 " skipped" }'
