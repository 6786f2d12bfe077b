#!/usr/bin/env bash
# Builds Clip Reader and its tests, lays out run/ with stubs/start.sh (which installs the Debian
# packages it needs when they are missing) and runs the tests under Xvfb and Mono from run/, the
# install folder's stand-in, with a fresh home (so a fresh registry). The output goes to
# run/tests.log too; the exit code is the runner's.
set -uo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
cd "$root"
rm -f run/tests.log
bash stubs/start.sh layout || exit 1
command -v pdftotext >/dev/null || { apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends poppler-utils; } || exit 1
dotnet build tests/ClipReader.Tests.vbproj || exit 1
cp "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/* run/
cp -a tests/bin/Debug/net48/. run/
rm -rf run/home run/speech.log run/opened.log
mkdir -p run/home
# helpers/ notes what is spoken and played; ALSA's and X's complaints about the missing sound card
# and window manager are left out of the output.
(cd run && PDF_HOME="$HOME" HOME="$root/run/home" PATH="$root/tests/helpers:$PATH" MONO_IOMAP=all \
  xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe ClipReader.Tests.dll \
  -noshadow -parallel none ${TESTS:+-class "$TESTS"}) 2>&1 |
  grep -v '^ALSA lib\|^error: No such file\|^aplay: \|^X11 Error\|^  \(Error\|Request\|Resource ID\|Serial\|Hwnd\|Control\): \|^Warning: Missing charsets\|^$' |
  tee run/tests.log
exit "${PIPESTATUS[0]}"
