#!/bin/sh
# Stand-in for Windows Installer (msiexec.exe), which can't be had here: records each command
# line it gets, one a line, in $MSIEXEC_LOG (default /tmp/msiexec.log), and ends. UnInstallApp
# starts "<system folder>\msiexec.exe", which under Mono with MONO_IOMAP=all is /msiexec.exe:
# install this file there (see README.md).
printf '%s\n' "$*" >> "${MSIEXEC_LOG:-/tmp/msiexec.log}"
