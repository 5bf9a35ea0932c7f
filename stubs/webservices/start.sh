#!/usr/bin/env bash
# Starts the stand-in for the maker's web services (Program.cs) in the background on
# 127.0.0.1:${MELVALOR_WS_PORT:-18733}, with the lists in data/, and waits until it answers.
set -euo pipefail
cd "$(dirname "$0")"
port="${MELVALOR_WS_PORT:-18733}"
url="http://127.0.0.1:$port/"
if curl -sf "$url" >/dev/null 2>&1; then exit 0; fi
dotnet build WebServices.csproj -nologo -v q >/dev/null
nohup mono bin/Debug/WebServices.exe "$port" data >bin/webservices.log 2>&1 &
for _ in $(seq 1 100); do
  if curl -sf "$url" >/dev/null 2>&1; then exit 0; fi
  sleep 0.2
done
echo "The web services stand-in did not answer on $url (see stubs/webservices/bin/webservices.log)" >&2
exit 1
