#!/bin/sh
# Builds both programs, the stand-ins and the tests into bin/, then runs every test under Mono.
cd "$(dirname "$0")" || exit 1
dotnet build tests/Tests.vbproj -nologo -v q || exit 1
cd bin && MONO_IOMAP=all mono xunit.console.exe Tests.dll -parallel none -noshadow
