#!/usr/bin/env bash
# スタブ：プリンターの代わり。Mono は CUPS でしか印刷できないので、Debian の cups と
# printer-driver-cups-pdf で仮想の PDF プリンター「PDF」を作り、既定にする。印刷したものは ~/PDF に PDF で出る。
set -e
if ! command -v lpadmin >/dev/null || [ ! -e /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq cups printer-driver-cups-pdf
fi
pgrep -x cupsd >/dev/null || { cupsd; sleep 2; }
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpoptions -d PDF >/dev/null
