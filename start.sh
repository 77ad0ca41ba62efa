#!/usr/bin/env bash
# Starts a workstation: the SQL Server stand-in and the central web services stand-in, then WicApploader, which starts
# WicSessionManager (the login, then the tray) and the requested program. A clinic works offline against its local
# database; a state office (mode "state") works online through the web services on the central database.
# Usage: ./start.sh [program.exe [argument...]]   (default ParticipantList.exe clinic; e.g. ./start.sh VendorList.exe state,
# ./start.sh MasterCalendar.exe 010 state: the program's arguments, the session's mode among them)
set -euo pipefail
cd "$(dirname "$0")"

need=()
command -v mono >/dev/null 2>&1 || need+=(mono-complete)
command -v xvfb-run >/dev/null 2>&1 || need+=(xvfb)
command -v gcc >/dev/null 2>&1 || need+=(gcc)
if [ ${#need[@]} -gt 0 ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi
[ -f bin/WicApploader.exe ] && [ -f bin/WicSessionManager.exe ] && [ -f bin/WicServicesStandIn.exe ] || dotnet build WIC.slnx -nologo -v:q -clp:ErrorsOnly

# The workstation's settings, as shipped: offline, the local database on the stand-in.
cp config/SessionSettings.xml config/LocalDB bin/
mkdir -p bin/LocalData bin/LetterArchive
# A new session: the shared memory cache of an earlier one whose programs were killed (stubs/Win32) goes.
rm -f /dev/shm/wic-* 2>/dev/null || true
export MONO_IOMAP=all
# The workstation's regional settings are those of a US clinic: amounts in dollars ("$1,500.00").
export LANG=en_US.UTF-8
# The notices the programs merge are written to the folder of the Windows variable Temp (named so), this machine's.
export Temp="${Temp:-${TMPDIR:-/tmp}}"
cd bin
# The programs print to the printing-system stand-in (stubs/Printer), which System.Drawing finds first.
export LD_LIBRARY_PATH="$PWD/printer${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"

mono SqlServerStandIn.exe > SqlServerStandIn.log 2>&1 &
server=$!
mono WicServicesStandIn.exe > WicServicesStandIn.log 2>&1 &
services=$!
trap 'kill $server $services 2>/dev/null' EXIT
for _ in $(seq 50); do grep -q listening SqlServerStandIn.log && grep -q listening WicServicesStandIn.log && break; sleep 0.2; done

# WicApploader ends once it has started the program; the session manager stays in the tray until log-off. A software
# update (S4) ends the session manager after starting WicApploader again: the script waits while either runs.
args="${*:2}"
run="mono WicApploader.exe ${1:-ParticipantList.exe} ${args:-clinic}; while pgrep -f '^[^ ]*mono[^ ]* ([^ ]*/)?Wic(SessionManager|Apploader)[.]exe' >/dev/null; do sleep 1; done"
if [ -n "${DISPLAY:-}" ]; then
    bash -c "$run"
else
    xvfb-run -a -s "-screen 0 1280x1024x24" bash -c "$run"
fi
