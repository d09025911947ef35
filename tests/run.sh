#!/bin/bash
# Builds everything, starts the hosts of stubs/ (stubs/prestashop/hosts.sh), runs every test project
# under Xvfb with the run's environment, stops the hosts. Test results (.trx) go to $HOSTS_DIR/results.
# Usage: tests/run.sh [extra dotnet test arguments]
# The test projects run one after another (-m:1): they share the stand-ins' databases.
set -uo pipefail
ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
cd "$ROOT"
export HOSTS_DIR=${HOSTS_DIR:-/tmp/obnovo-hosts}
export NUGET_PACKAGES=${NUGET_PACKAGES:-$HOME/.nuget/packages}
dotnet build -c Release ObnoVo.slnx || exit 1
# Each run starts from the seeds (the tests read the seed data): the hosts' state of an earlier run goes.
stubs/prestashop/hosts.sh stop
rm -rf "$HOSTS_DIR"
stubs/prestashop/hosts.sh start
HOME=$HOSTS_DIR/home stubs/prestashop/hosts.sh config
export HOME=$HOSTS_DIR/home homedrive=$HOSTS_DIR/drive temp=$HOSTS_DIR/temp MONO_IOMAP=all
export PATH=$ROOT/stubs/windows:$PATH
export http_proxy=http://127.0.0.1:8899 https_proxy=http://127.0.0.1:8899 no_proxy=127.0.0.1,localhost,127.0.0.2
# The Visual FoxPro ODBC driver's stand-in (stubs/foxpro): unixODBC's driver list and the PostgreSQL server.
export ODBCSYSINI=$ROOT/stubs/foxpro PGHOST=127.0.0.1 PGPORT=5432 PGUSER=foxpro PGDATABASE=foxpro
mkdir -p "$HOME" "$homedrive" "$temp"
[ -f "$HOSTS_DIR/web/ca.pem" ] && cert-sync --quiet --user "$HOSTS_DIR/web/ca.pem" >/dev/null
rm -rf "$HOSTS_DIR/results"
# -noreset: without it Xvfb resets when a test project's last X client leaves, and the next project's
# first connection can come during the reset and be refused ("Could not open display").
xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" dotnet test ObnoVo.slnx -c Release --no-build -m:1 --logger trx --results-directory "$HOSTS_DIR/results" "$@"
status=$?
stubs/prestashop/hosts.sh stop
exit $status
