#!/usr/bin/env bash
# Builds every part and runs all the tests under Mono inside Xvfb.
set -o pipefail
cd "$(dirname "$0")/.." || exit 1
dotnet build picManager.slnx -nologo -v q || exit 1
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472)/xunit.console.exe
export MONO_IOMAP=all
export MONO_REGISTRY_PATH=$(mktemp -d)
dlls=$(ls tests/*/bin/Debug/net48/*.Tests.dll)
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" $dlls -parallel none "$@"
