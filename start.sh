#!/bin/bash
# Starts Email Double Encrypter on this machine: builds it, starts the stand-ins (stubs/services.sh)
# and runs the program under Mono. The stand-ins end with the program.
set -e
cd "$(dirname "$0")"
dotnet build -nologo -v q EmailDoubleEncrypter.sln
source stubs/services.sh
mono src/bin/Debug/net48/EmailDoubleEncrypter.exe
