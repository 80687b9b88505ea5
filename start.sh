#!/usr/bin/env bash
# Builds v18 and starts it under Mono (MONO_IOMAP=all lets the code's "\" paths work).
cd "$(dirname "$0")" || exit 1
bash .ci/tlaciaren
dotnet build src/v18.vbproj -v q -nologo || exit 1
cd src/bin/Debug/net48 && MONO_IOMAP=all exec mono v18.exe
