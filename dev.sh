#!/usr/bin/env bash
# The project's commands, run from anywhere:
#   ./dev.sh build   builds every project of Valrabex.slnx (net48, run under Mono)
#   ./dev.sh test    builds, loads Database/ into a fresh JALVIRIO_TEST and runs every test library
#                    under tests/ with xUnit's console runner
#   ./dev.sh db      starts MariaDB on loopback and loads Database/ into JALVIRIO when it is absent
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all

build() {
    dotnet build Valrabex.slnx -nologo -v q -clp:ErrorsOnly
}

# MariaDB on loopback, with the console's login (see README, "The database").
start_db() {
    if ! mysqladmin ping >/dev/null 2>&1; then
        service mariadb start >/dev/null || service mysql start >/dev/null
    fi
    mysql -e "CREATE USER IF NOT EXISTS 'jalvirio'@'localhost' IDENTIFIED BY 'jalvirio';
              CREATE USER IF NOT EXISTS 'jalvirio'@'127.0.0.1' IDENTIFIED BY 'jalvirio';
              GRANT ALL ON \`JALVIRIO%\`.* TO 'jalvirio'@'localhost';
              GRANT ALL ON \`JALVIRIO%\`.* TO 'jalvirio'@'127.0.0.1';"
}

# Loads the scripts of Database/ into a new database; each script runs as one batch.
load_db() {
    mysql -e "CREATE DATABASE \`$1\`"
    local script
    for script in "Database/INITIAL_INSTALLTION_ONLY/1- Tables.sql" "Database/INITIAL_INSTALLTION_ONLY/2 - ConsoleData.sql" \
                  "Database/3 - SQL Code.sql" "Database/jrCreateDataDictionary.sql"; do
        mysql --delimiter='$$$$' "$1" < "$script"
    done
}

ensure_db() {
    start_db
    mysql -e "USE \`$1\`" 2>/dev/null || load_db "$1"
}

run_tests() {
    start_db
    mysql -e "DROP DATABASE IF EXISTS JALVIRIO_TEST"
    load_db JALVIRIO_TEST

    local runner=~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
    local log=$(mktemp)
    local status=0
    mono "$runner" tests/*/bin/Debug/*.Tests.dll -nocolor 2>&1 | tee "$log" || status=$?
    # One closing line that any reader of the log understands.
    awk '/Total: +[0-9]+, Errors:/ { gsub(/[^0-9 ]/, " "); split($0, n, " +"); t += n[2]; e += n[3]; f += n[4]; s += n[5] }
         END { print t - e - f - s " passed, " e + f " failed, " s " skipped" }' "$log"
    rm -f "$log"
    return $status
}

case "${1:-build}" in
    build) build ;;
    test) build && run_tests ;;
    db) ensure_db JALVIRIO ;;
    *) echo "usage: $0 build|test|db" >&2; exit 2 ;;
esac
