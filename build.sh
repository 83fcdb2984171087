#!/usr/bin/env bash
# Builds every part (the two projects, the stand-ins under stubs/, the tests) and runs the tests
# under Mono and Xvfb; exits non-zero when the build or a test fails.
set -euo pipefail
cd "$(dirname "$0")"
gcc -shared -fPIC -O2 -o stubs/user32/libuser32.so stubs/user32/user32.c
dotnet build Tests/uniKode.Tests.vbproj
export MONO_IOMAP=all LD_LIBRARY_PATH="$PWD/stubs/user32" PATH="$PWD/stubs:$PATH"
export MONO_REGISTRY_PATH="$(mktemp -d)"
runner=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48)
xvfb-run -a mono "$runner/xunit.console.exe" Tests/bin/Debug/net48/uniKode.Tests.dll -parallel none -noshadow -noappdomain
