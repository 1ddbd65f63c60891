#!/usr/bin/env bash
# Starts a program by name with its arguments: ./start.sh CarPrint8DB [args...]
# Makes the data folder:                        ./start.sh --data [DIR]   (DIR defaults to bin/Data)
# Sets up the printer (root, once):             ./start.sh --printer
set -euo pipefail
cd "$(dirname "$0")"
export FONTCONFIG_FILE="$PWD/fonts/fonts.conf"   # Windows Japanese font names -> IPA fonts (fonts/fonts.conf)

# --- data folder (data-schema/*.sql -> .mdb files, which are SQLite files: stubs/JetOleDb) ---------------------
run_mono() {
  if [ -z "${DISPLAY:-}" ]; then xvfb-run -a mono "$@"; else mono "$@"; fi
}
make_data() {
  local dir=${1:-bin/Data} db
  mkdir -p "$dir" bin/TEMP
  dir=$(cd "$dir" && pwd)
  command -v sqlite3 >/dev/null || { echo "sqlite3 is not installed (apt-get install sqlite3)" >&2; exit 1; }
  for db in AllData PrtData ZdataLog PostNo; do
    if [ ! -f "$dir/$db.mdb" ]; then
      # a Jet AutoNumber (COUNTER PRIMARY KEY) is SQLite's autoincrement key, as stubs/JetOleDb declares it
      sed 's/ COUNTER PRIMARY KEY/ INTEGER PRIMARY KEY AUTOINCREMENT/' "data-schema/$db.sql" | sqlite3 "$dir/$db.mdb"
      echo "made $dir/$db.mdb"
    fi
  done
  # TempDat1.mdb: the template beside the programs, and the work copy in TEMP\ that they open
  [ -f bin/TempDat1.mdb ] || { sqlite3 bin/TempDat1.mdb < data-schema/TempDat1.sql; echo "made bin/TempDat1.mdb"; }
  [ -f bin/TEMP/TempDat1.mdb ] || cp bin/TempDat1.mdb bin/TEMP/TempDat1.mdb
  # Environ.ini [AllData.mdb] DB= points the programs at a folder other than bin/Data (S_InitializeGlobal)
  if [ "$dir" != "$(pwd)/bin/Data" ]; then
    local ini=bin/Environ.ini
    touch "$ini"
    awk -v d="$dir" '
      /^\[/ { if (insec && !done) { print "DB=" d; done=1 } insec = ($0 == "[AllData.mdb]") }
      insec && /^DB=/ { if (!done) { print "DB=" d; done=1 } next }
      { print }
      END { if (!done) { if (!insec) print "[AllData.mdb]"; print "DB=" d } }' "$ini" > "$ini.tmp" && mv "$ini.tmp" "$ini"
    echo "bin/Environ.ini: [AllData.mdb] DB=$dir"
  fi
  # bring the databases to the newest layout with CarPrint8DB's own table checks (as its main menu does)
  if [ -f bin/CarPrint8DB.exe ]; then
    [ -f bin/JetUpgrade.exe ] || dotnet build data-schema/JetUpgrade/JetUpgrade.vbproj -nologo -v q >/dev/null
    MONO_IOMAP=all timeout 300 bash -c "$(declare -f run_mono); run_mono bin/JetUpgrade.exe bin/CarPrint8DB.exe '$dir'"
  else
    echo "bin/CarPrint8DB.exe is not built yet: the main menu brings the databases to the newest layout at its first start"
  fi
}
if [ "${1:-}" = "--data" ]; then
  make_data "${2:-}"
  exit 0
fi

# --- printer: a CUPS queue PDF writing PDF files into ~/PDF (Debian cups, printer-driver-cups-pdf) --------------
# Without systemd nothing starts cupsd: root starts it here. ./start.sh --printer (root) also adds the queue and makes
# it the default printer (the print settings forms and printing read printers through libcups).
start_cups() {
  { [ "$(id -u)" = 0 ] && [ -x /usr/sbin/cupsd ]; } || return 0
  [[ $(lpstat -r 2>/dev/null) == *'is running'* ]] && return 0
  /usr/sbin/cupsd
  for _ in $(seq 50); do [[ $(lpstat -r 2>/dev/null) == *'is running'* ]] && return 0; sleep 0.2; done
}
if [ "${1:-}" = "--printer" ]; then
  start_cups
  lpstat -v PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
  lpadmin -d PDF
  lpstat -d
  exit 0
fi

name=${1:?usage: ./start.sh NAME [arguments...]   or   ./start.sh --data [DIR]}; shift
exe="bin/$name.exe"
if [ ! -f "$exe" ]; then
  echo "$name is not built yet: $exe is missing (build with ./test.sh or dotnet build Enterprise.sln)" >&2
  exit 1
fi
# no data folder yet (and none named in Environ.ini): make the default one
if [ ! -f bin/Data/AllData.mdb ] && ! grep -qs '^\[AllData.mdb\]' bin/Environ.ini; then
  make_data
fi
start_cups
[[ $(lpstat -d 2>/dev/null) == *'destination:'* ]] ||
  echo "no default printer: the print settings forms need one (as root: ./start.sh --printer)" >&2
export MONO_IOMAP=all
# run from the program folder, as a Windows shortcut does: the programs start each other by bare file name
cd bin && exe="$name.exe"
if [ -z "${DISPLAY:-}" ]; then
  exec xvfb-run -a mono "$exe" "$@"
fi
exec mono "$exe" "$@"
