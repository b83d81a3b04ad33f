#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Xvfb and Mono from the tests' build
# output (it holds the program and its data folders). Results: tests/bin/results.xml
# The printing tests print to the PDF printer of the stand-in stubs/drucker.sh; the sounds play
# into the sound card stand-in stubs/ton.sh.
set -eu
cd "$(dirname "$0")"
bash ../stubs/drucker.sh >/dev/null
bash ../stubs/ton.sh
dotnet build -nologo -v q WindowsApplication1.Tests.vbproj
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
cd bin/Debug/net48
LANG=de_DE.UTF-8 xvfb-run -a -s "-screen 0 1280x1024x24" \
  mono "$runner" WindowsApplication1.Tests.dll -parallel none -noshadow -xml ../../results.xml "$@"
