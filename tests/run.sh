#!/usr/bin/env bash
# Builds the program and runs its tests under Mono and Xvfb. The update server's host names
# point at this machine (hosts file) and a copy of stubs/updates is served there, so the
# program's start-up update check answers at once; tests write the served version file.
# Printing needs a printer: a CUPS PDF printer is set up when none is there.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/Tests.vbproj -nologo -v q
export GMM_UPDATES="$(mktemp -d)"
cp -r stubs/updates/. "$GMM_UPDATES"
grep -q "updates.example" /etc/hosts || echo "127.0.0.1 updates.example keys.example" >> /etc/hosts
python3 -m http.server 80 --bind 127.0.0.1 --directory "$GMM_UPDATES" >/dev/null 2>&1 &
server=$!
trap 'kill $server 2>/dev/null || true' EXIT
if ! lpstat -d 2>/dev/null | grep -q "destination: "; then
  pgrep -x cupsd >/dev/null || cupsd
  for _ in 1 2 3 4 5 6 7 8 9 10; do lpstat -r >/dev/null 2>&1 && break; sleep 1; done
  lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
  lpadmin -d PDF
fi
sleep 1
cd tests/bin/Debug/net48
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x800x24" mono Tests.exe
