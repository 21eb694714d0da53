#!/bin/bash
# Starts the program: the database (loaded fresh from db/), the service host, then TransBrowser.
# An argument (a program_instance such as uiMstAsuransi, or a program_id) opens that program.
set -e
source "$(dirname "${BASH_SOURCE[0]}")/services.sh"
cd "$ROOT"
[ -f TransBrowser/bin/TransBrowser.exe ] || dotnet build HRSuite.slnx -nologo -v q
trap stop_all EXIT
start_db
start_ws
cd TransBrowser/bin && mono TransBrowser.exe "$@"
