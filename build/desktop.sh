#!/usr/bin/env bash
# Runs a command as on a desktop: on a new Xvfb display (xvfb-run -a, a 1920x1200 screen) with Debian's openbox window
# manager started first (under Mono a form's Activated event fires only when a window manager activates the window) and,
# with --tray, Debian's trayer: the system tray that a NotifyIcon shows in (its menu opens with a right click on the icon,
# at the screen's bottom right). The start scripts and build/test.sh run the programs through it.
# A printer: Debian's cupsd (started unless running) with cups-pdf's queue "PDF" (added unless there) as the default,
# which writes each job as a PDF under the printing user's ~/PDF (/etc/cups/cups-pdf.conf's Out; root's: /root/PDF).
# A CUPS_SERVER given (a socket where no server listens: no printer) is left to the command.
# Usage: build/desktop.sh [--tray] command [arguments...]
set -u
[ "${1:-}" = --on-display ] || exec xvfb-run -a -s "-screen 0 1920x1200x24" "$0" --on-display "$@"
shift
if [ "$(id -u)" = 0 ] && command -v cupsd >/dev/null; then ( # one start at a time, on this machine's server
  flock 9; unset CUPS_SERVER
  lpstat -r 2>/dev/null | grep -qx "scheduler is running" || cupsd 9>&-
  lpstat -p PDF >/dev/null 2>&1 || { lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd && lpadmin -d PDF; }
) 9>/tmp/solterel-printer.lock; fi
# Waits (at most 10 s) until the root window has the property a running window manager or tray sets.
ready() { for i in $(seq 100); do xprop -root "$1" 2>/dev/null | grep -q '# 0x' && return; sleep 0.1; done; }
openbox --sm-disable >/dev/null 2>&1 & wm=$!
ready _NET_SUPPORTING_WM_CHECK
tray=
if [ "${1:-}" = --tray ]; then
  shift
  trayer --edge bottom --align right --widthtype request --height 24 --SetDockType true --transparent false >/dev/null 2>&1 & tray=$!
  ready _NET_CLIENT_LIST # the tray's window, the first the window manager lists
fi
"$@"; rc=$?
kill $wm $tray 2>/dev/null
exit $rc
