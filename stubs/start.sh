#!/usr/bin/env bash
# Starts HDM350 on this machine against the stand-ins in stubs/: builds it, runs the server stand-in
# on localhost:8350, lays the device stand-in (pass.ini in the program's folder, which _DEVELOP takes
# for the unit's drive), sets EnvSwitch _DEVELOP in the program's settings, and puts a stand-in for the
# desktop's URL handler on PATH (Mono's Process.Start(url) runs a program found under the URL's name):
# it records each URL it is started for in opened-urls.txt in the program's folder.
set -e
cd "$(dirname "$0")/.."
dotnet build src/HDM350.vbproj -nologo -v q
dotnet build stubs/server/HDM350Server.vbproj -nologo -v q
bin=$PWD/src/bin/Debug
cp stubs/pass.ini "$bin/"
sed -i 's/key="EnvSwitch" value="[^"]*"/key="EnvSwitch" value="_DEVELOP"/' "$bin/HDM350.exe.config"
urls=$(mktemp -d)
mkdir -p "$urls/https:/www.vendor.example/hdm_bin"
printf '#!/bin/sh\necho "$0" >> "%s/opened-urls.txt"\n' "$bin" > "$urls/https:/www.vendor.example/hdm_bin/privacy_docs.pdf"
chmod +x "$urls/https:/www.vendor.example/hdm_bin/privacy_docs.pdf"
mono stubs/server/bin/Debug/HDM350Server.exe &
server=$!
trap 'kill $server; rm -rf "$urls"' EXIT
sleep 2
cd "$bin"
PATH="$urls:$PATH" MONO_IOMAP=all mono HDM350.exe
