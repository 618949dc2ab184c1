#!/usr/bin/env bash
# Installs the Debian packages that build, test and run LLOPro under Mono, puts the program's
# data files where it reads them (\Program Files\Common Files on Windows), and starts CUPS with
# Debian's PDF printer as the default printer. Packages named as arguments are installed too.
set -euo pipefail
cd "$(dirname "$0")"
sudo=""
[ "$(id -u)" = 0 ] || sudo=sudo
pkgs="mono-devel libmono-system-windows-forms4.0-cil libgdiplus xvfb xauth cups printer-driver-cups-pdf poppler-utils $*"
if ! dpkg -s $pkgs > /dev/null 2>&1; then
  $sudo apt-get update
  DEBIAN_FRONTEND=noninteractive $sudo apt-get install -y $pkgs
fi
$sudo mkdir -p "/Program Files/Common Files"
$sudo cp -r "data/Common Files/." "/Program Files/Common Files/"
lpstat -r | grep -q "is running" || $sudo cupsd
lpstat -p PDF > /dev/null 2>&1 || $sudo lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
$sudo lpadmin -d PDF
