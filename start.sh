#!/bin/bash
# Builds and starts the program with its stand-ins from stubs/ (see README.md): the PDF printer,
# the ad server (as the program's proxy) and xdg-open.
set -e
cd "$(dirname "$0")"
dotnet build src -v q -nologo
stubs/start-printer
python3 stubs/adserver.py "${AD_PORT:-8931}" &
trap 'kill $!' EXIT
LANG=en_US.UTF-8 PATH="$PWD/stubs:$PATH" http_proxy="http://127.0.0.1:${AD_PORT:-8931}" \
    mono src/bin/Debug/net48/LoanAmortizationCalculator.exe
