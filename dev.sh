#!/usr/bin/env bash
# The project's commands, run from anywhere:
#   ./dev.sh build   builds every project of Valrabex.slnx (net48, run under Mono)
#   ./dev.sh test    builds, then runs every test library under tests/ with xUnit's console runner
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all

build() {
    dotnet build Valrabex.slnx -nologo -v q -clp:ErrorsOnly
}

run_tests() {
    local runner=~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
    local log=$(mktemp)
    local status=0
    mono "$runner" tests/*/bin/Debug/*.Tests.dll -nocolor 2>&1 | tee "$log" || status=$?
    # One closing line that any reader of the log understands.
    awk '/Total: [0-9]+, Errors:/ { gsub(",", ""); t += $3; e += $5; f += $7; s += $9 }
         END { print t - e - f - s " passed, " e + f " failed, " s " skipped" }' "$log"
    rm -f "$log"
    return $status
}

case "${1:-build}" in
    build) build ;;
    test) build && run_tests ;;
    *) echo "usage: $0 build|test" >&2; exit 2 ;;
esac
