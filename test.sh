#!/bin/bash
# Builds the site and the tests, serves a copy of the site with a fresh database on 127.0.0.1:8090, runs the tests, stops the site.
set -e
cd "$(dirname "$0")"
dotnet build src/App.vbproj
dotnet build tests/Tests.vbproj
site=$(mktemp -d)/site
cp -r src "$site"
rm -f "$site/App_Data/hosts.db"
trap 'kill $(cat /tmp/hosts-site-8090/*.pid) 2> /dev/null' EXIT
./start.sh "$site" 8090
SITE="$site" PORT=8090 mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Tests.dll
