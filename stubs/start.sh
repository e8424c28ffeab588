#!/usr/bin/env bash
# Starts HDM350 on this machine against the stand-ins in stubs/: builds it, starts the server stand-in
# on localhost:8350 unless it already runs (it keeps running after the program ends, so what is
# registered stays for the next start; its console goes to server.log in its folder), lays the device
# stand-in (pass.ini in the program's folder, which _DEVELOP takes for the unit's drive), sets EnvSwitch
# _DEVELOP in the program's settings, and puts a stand-in for the desktop's URL handler on PATH (Mono's
# Process.Start(url) runs a program found under the URL's name): it records each URL it is started for in
# opened-urls.txt in the program's folder. It lays there a stand-in for the maker's HDM350Downloader.exe,
# which the program starts when the server announces a newer version: it records its arguments in
# downloader-args.txt there.
set -e
cd "$(dirname "$0")/.."
dotnet build src/HDM350.vbproj -nologo -v q
dotnet build stubs/server/HDM350Server.vbproj -nologo -v q
bin=$PWD/src/bin/Debug
cp stubs/pass.ini "$bin/"
printf '#!/bin/sh\necho "$*" >> "%s/downloader-args.txt"\n' "$bin" > "$bin/HDM350Downloader.exe"
chmod +x "$bin/HDM350Downloader.exe"
sed -i 's/key="EnvSwitch" value="[^"]*"/key="EnvSwitch" value="_DEVELOP"/' "$bin/HDM350.exe.config"
urls=$(mktemp -d)
trap 'rm -rf "$urls"' EXIT
mkdir -p "$urls/https:/www.vendor.example/hdm_bin"
printf '#!/bin/sh\necho "$0" >> "%s/opened-urls.txt"\n' "$bin" > "$urls/https:/www.vendor.example/hdm_bin/privacy_docs.pdf"
chmod +x "$urls/https:/www.vendor.example/hdm_bin/privacy_docs.pdf"
if ! (exec 3<>/dev/tcp/localhost/8350) 2>/dev/null; then
    (cd stubs/server/bin/Debug && nohup mono HDM350Server.exe > server.log 2>&1 &)
    sleep 2
fi
cd "$bin"
PATH="$urls:$PATH" MONO_IOMAP=all mono HDM350.exe
