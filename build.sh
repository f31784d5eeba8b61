#!/bin/sh
# ./build.sh        builds the native stand-ins (stubs/) and every project of Build.slnx into bin/
# ./build.sh test   builds, then runs every test assembly (bin/*.Tests.dll) under Mono
set -e
cd "$(dirname "$0")"
if [ -f stubs/Makefile ]; then make -s -C stubs; fi
dotnet build Build.slnx -nologo -v q -clp:ErrorsOnly
if [ -f stubs/Makefile ]; then make -s -C stubs configs; fi
if [ "$1" = test ]; then
    mono "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" bin/*.Tests.dll -noshadow -noappdomain -parallel none -nocolor
fi
