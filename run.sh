#!/usr/bin/env bash
# ./run.sh test   builds every part and runs all tests (under the X server and the German culture).
# ./run.sh NNN    builds part NNN and starts it under Mono, in the folder where its data lies.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
export LANG=de_DE.UTF-8 DISPLAY=${DISPLAY:-:99}
if ! xdpyinfo -display "$DISPLAY" >/dev/null 2>&1; then
  Xvfb "$DISPLAY" -screen 0 1280x1024x24 >/dev/null 2>&1 &
  sleep 1
fi

if [ "${1:-}" = test ]; then
  dotnet build "$root/All.sln" -nologo -v q
  exec dotnet test "$root/tests/Tests.vbproj" -nologo --no-build
fi

part=$(cd "$root" && ls -d "${1:?part number, or test}"_* | head -n 1)
proj=$(ls "$root/$part"/src/*.??proj)
dotnet build "$proj" -nologo -v q
out="$(dirname "$proj")/bin/Debug/net48"
cd "$out"
exec mono "$out/$(basename "${proj%.*}").exe"
