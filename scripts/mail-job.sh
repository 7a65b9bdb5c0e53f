#!/bin/bash
# Runs the daily mail job the way its users run it: GestorCorreosAutomaticos.exe, no arguments.
# Brings up the database (kept if it exists), starts the SMTP stand-in (Python's smtpd DebuggingServer on
# 127.0.0.1:2525, the server company 1's mail settings name), runs the job, and leaves the printed mails in
# run/correos.log.
set -euo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
mkdir -p run
[ -f GestorCorreosAutomaticos/bin/GestorCorreosAutomaticos.exe ] || dotnet build ZalsaNex.sln -nologo -v:q -clp:ErrorsOnly
bash db/create.sh --if-missing
python3 -u -W ignore -m smtpd -n -c DebuggingServer 127.0.0.1:2525 >> run/correos.log 2>&1 &
smtp=$!
trap 'kill $smtp 2>/dev/null || true' EXIT
sleep 1
(cd GestorCorreosAutomaticos/bin && mono GestorCorreosAutomaticos.exe)
sleep 1
echo "mails printed by the SMTP stand-in: run/correos.log"
