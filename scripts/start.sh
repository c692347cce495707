#!/usr/bin/env bash
# Starts the program: installs and starts MariaDB where needed, loads the schema into the database
# `renletia` when it is empty, builds, then runs RenleTia.exe under Mono from RenleTia (which
# holds the Imgs folder the settings name), on the current display or under xvfb-run without one.
set -e
here=$(cd "$(dirname "$0")/.." && pwd)
command -v mono >/dev/null && [ -d /usr/share/fonts/truetype/liberation ] || (apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-devel xvfb fonts-liberation)
bash "$here/scripts/db.sh"
if [ -z "$(mysql -uroot -N -e "select 1 from information_schema.tables where table_schema='renletia' limit 1")" ]; then
  bash "$here/scripts/db.sh" renletia
fi
dotnet build "$here/RenleTia/src/RenleTia.vbproj" -v q -nologo
cd "$here/RenleTia"
run=""; [ -z "$DISPLAY" ] && run="xvfb-run -a"
# An empty LC_ALL would give Mono the invariant culture (month first), so it is unset. fonts.conf
# gives the forms' "Microsoft Sans Serif" a font of its size.
env -u LC_ALL LANG=en_GB.UTF-8 MONO_IOMAP=all FONTCONFIG_FILE="$here/RenleTia/fonts.conf" $run mono src/bin/Debug/net48/RenleTia.exe
