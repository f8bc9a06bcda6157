#!/usr/bin/env bash
# Installs what is missing (Mono, Xvfb, CUPS with a PDF printer, the ja_JP locale), builds the
# program and the tests, and runs the tests under Mono and Xvfb.
set -eu
cd "$(dirname "$0")/.."
need=()
command -v mono >/dev/null || need+=(mono-complete)
command -v xvfb-run >/dev/null || need+=(xvfb)
command -v xauth >/dev/null || need+=(xauth)
command -v cupsd >/dev/null || need+=(cups)
[ -e /usr/lib/cups/backend/cups-pdf ] || need+=(printer-driver-cups-pdf)
command -v xdg-open >/dev/null || need+=(xdg-utils)
command -v gcc >/dev/null || need+=(gcc)
locale -a 2>/dev/null | grep -qi '^ja_JP.utf8$' || need+=(locales)
if [ ${#need[@]} -gt 0 ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi
if ! locale -a | grep -qi '^ja_JP.utf8$'; then
  sed -i 's/^# *ja_JP.UTF-8/ja_JP.UTF-8/' /etc/locale.gen && locale-gen >/dev/null
fi
# The printer is a device: CUPS with a queue PDF that prints to a PDF file, made the default.
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 20); do lpstat -r 2>/dev/null | grep -q 'is running' && break; sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF

dotnet build tests/QUADEMEX.Tests.vbproj -nologo -v q
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
cd tests/bin/Debug/net48
set +e
env -u LC_ALL LANG=ja_JP.UTF-8 MONO_IOMAP=all xvfb-run -a -s "-screen 0 1600x1200x24" \
  mono --debug "$runner" QUADEMEX.Tests.dll -noshadow "$@" | tee /tmp/quademex-tests.log
rc=${PIPESTATUS[0]}
awk '/Total:/ { gsub(",", ""); for (i = 1; i < NF; i++) { if ($i == "Total:") t = $(i+1); if ($i == "Failed:") f = $(i+1); if ($i == "Errors:") e = $(i+1) } }
     END { if (t != "") printf "%d passed, %d failed\n", t - f - e, f + e }' /tmp/quademex-tests.log
exit $rc
