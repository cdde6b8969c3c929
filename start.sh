#!/bin/bash
# Starts CTG2 as a user would: builds it and the stand-ins, puts the sample files into the settings
# folder as an installer would, starts the stand-in unit and update server on 127.0.0.1, then the
# program under Mono. Settings live in .settings/ProgramData (ALLUSERSPROFILE).
set -e
cd "$(dirname "$0")"
for p in src/CTG2.vbproj stubs/Unit/Unit.vbproj stubs/Update/Update.vbproj; do dotnet build "$p" -nologo -v q >/dev/null; done
export ALLUSERSPROFILE="$PWD/.settings/ProgramData" MONO_IOMAP=all
export CTG2_DISCOVERY=127.0.0.1:30304 CTG2_UPDATE_URL=http://127.0.0.1:8081/
mkdir -p "$ALLUSERSPROFILE/Zenvizo/Ctg-2"
cp -n src/Samples/*.dat "$ALLUSERSPROFILE/Zenvizo/Ctg-2/"
trap 'kill $(jobs -p) 2>/dev/null' EXIT
mono stubs/Unit/bin/Debug/net48/CTG2Unit.exe 9761 80 30304 1123 &
mono stubs/Update/bin/Debug/net48/CTG2UpdateServer.exe stubs/Update/files 8081 &
mono src/bin/Debug/net48/CTG2.exe
