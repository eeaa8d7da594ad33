#!/usr/bin/env bash
# Builds and starts what the tests need (./start.sh), runs the tests, and stops it all after.
# The tests empty and reload the alrovik_sistema2 database.
cd "$(dirname "$0")"
./start.sh || exit 1
dotnet test tests
rc=$?
./start.sh stop
exit $rc
