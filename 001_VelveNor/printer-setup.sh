#!/bin/bash
# The printer stand-in: VelveNor prints (tickets, temporary codes, member cards, labels) to the
# default printer through Mono's System.Drawing.Printing, which asks CUPS; with no queue Print()
# throws InvalidPrinterException. This starts CUPS (Debian's cups) and makes a queue "PDF"
# (printer-driver-cups-pdf) the default printer: each page printed lands as a PDF file in the
# printing user's ~/PDF. Run as root.
set -e
lpstat -r 2>/dev/null | grep -q "is running" || cupsd
until lpstat -r 2>/dev/null | grep -q "is running"; do sleep 0.2; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
lpadmin -d PDF
lpstat -d
