#!/usr/bin/env bash
# Stand-in for the Windows host: builds src and runs the program under Mono with a fresh copy of
# stubs/registry as HKLM and a folder beside it as the Application event log.
set -e
cd "$(dirname "$0")/.."
dotnet build src -nologo -v q
DIR=$(mktemp -d)
cp -r stubs/registry "$DIR/registry"
mkdir "$DIR/eventlog"
export MONO_REGISTRY_PATH="$DIR/registry" MONO_EVENTLOG_TYPE="local:$DIR/eventlog"
echo "registry: $DIR/registry"
echo "event log: $DIR/eventlog"
exec mono src/bin/Debug/net48/SSLv2andWeakCiphers.exe
