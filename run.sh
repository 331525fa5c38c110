#!/usr/bin/env bash
# Installs what a clean machine lacks, sets up a printer, builds, then runs the tests
# (`bash run.sh test`) or starts one program (`bash run.sh 001_vbimage`, `bash run.sh 002_vbprint`).
set -euo pipefail
cd "$(dirname "$0")"

packages="mono-complete xvfb xauth cups printer-driver-cups-pdf poppler-utils"
if ! dpkg -s $packages >/dev/null 2>&1; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y $packages
fi

# Under Mono, printing goes through CUPS. Start it when it isn't running; where there is no default
# printer, add one that writes each job as a PDF into $HOME/PDF.
if ! lpstat -r | grep -q "is running"; then
  /usr/sbin/cupsd
  until lpstat -r | grep -q "is running"; do sleep 0.2; done
fi
if ! lpstat -d | grep -q "destination:"; then
  lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
  lpadmin -d PDF
fi

# The programs need a display: without one they run in a virtual one.
gui() { if [ -n "${DISPLAY:-}" ]; then "$@"; else xvfb-run -a "$@"; fi; }

case "${1:-}" in
  test)
    dotnet build tests
    packages_dir=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
    gui mono "$packages_dir/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Debug/net48/Tests.dll -parallel none ;;
  001_vbimage)
    dotnet build 001_vbimage/src
    gui mono 001_vbimage/src/bin/Debug/net48/vbimage.exe ;;
  002_vbprint)
    dotnet build 002_vbprint/src
    gui mono 002_vbprint/src/bin/Debug/net48/vbprint.exe ;;
  *)
    echo "usage: bash run.sh test|001_vbimage|002_vbprint" >&2
    exit 2 ;;
esac
