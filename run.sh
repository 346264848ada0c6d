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

# SQL Server stand-in (stubs/SqlServer): built and started unless something already listens on its port, stopped on exit.
# Windows sign-in (Integrated Security) goes through gss-ntlmssp with the account file NTLM_USER_FILE.
sqlserver() {
  local dir="$root/stubs/SqlServer"
  dotnet build "$dir/SqlServer.vbproj" -nologo -v q
  export NTLM_USER_FILE="$dir/bin/ntlm_user_file"
  printf 'WORKGROUP:%s:stand-in\n' "${USER:-$(id -un)}" > "$NTLM_USER_FILE"
  (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && return
  (cd "$dir/bin/Debug/net48" && exec mono SqlServer.exe >/dev/null) &
  trap "kill $! 2>/dev/null" EXIT
  for _ in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && return; sleep 0.2; done
}

if [ "${1:-}" = test ]; then
  dotnet build "$root/All.sln" -nologo -v q
  sqlserver
  dotnet test "$root/tests/Tests.vbproj" -nologo --no-build
  exit
fi

part=$(cd "$root" && ls -d "${1:?part number, or test}"_* | head -n 1)
proj=$(ls "$root/$part"/src/*.??proj)
dotnet build "$proj" -nologo -v q
case "$part" in
  003_*|004_*|007_*|008_*|013_*|019_*|020_*) sqlserver ;;
esac
out="$(dirname "$proj")/bin/Debug/net48"
cd "$out"
mono "$out/$(basename "${proj%.*}").exe"
