#!/usr/bin/env bash
# Installs what is missing (Mono, Xvfb, MariaDB), starts MariaDB, builds and runs the tests under Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
if ! command -v mono > /dev/null || ! command -v xvfb-run > /dev/null || ! command -v xauth > /dev/null || ! command -v mariadbd > /dev/null; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb xauth mariadb-server
fi
bash scripts/mariadb.sh
log=$(mktemp)
status=0
MONO_IOMAP=all xvfb-run -a dotnet test tests 2>&1 | tee "$log" || status=$?
passed=$(grep -oE 'Passed: +[0-9]+' "$log" | tail -1 | grep -oE '[0-9]+' || echo 0)
failed=$(grep -oE 'Failed: +[0-9]+' "$log" | tail -1 | grep -oE '[0-9]+' || echo 0)
echo "${passed} passed, ${failed} failed"
exit $status
