# Sourced by start.sh and tests/run.sh: starts, once, the local stand-ins the program reaches.
# The display: Xvfb where there is none.
if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:97
  if ! xdpyinfo -display "$DISPLAY" >/dev/null 2>&1; then
    Xvfb "$DISPLAY" -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 &
    for _ in $(seq 50); do xdpyinfo -display "$DISPLAY" >/dev/null 2>&1 && break; sleep 0.1; done
  fi
fi
export MONO_IOMAP=all
# The program lower-cases its own folder (Set_Globals) and Mono matches letter case (and resolves
# links), so a build folder whose path has capitals is run from a copy in a lower-case folder.
lower_dir() {
  case "$1" in
    *[A-Z]*) local copy="/tmp/lantania-$(printf %s "$1" | md5sum | cut -c1-8)"
             [ -L "$copy" ] && rm "$copy"; mkdir -p "$copy" && cp -a "$1"/. "$copy"/ && echo "$copy" ;;
    *) echo "$1" ;;
  esac
}
# The printer: the user's Windows printer is stood in for by Debian's CUPS (cupsd) with a cups-pdf queue
# named PDF, set as the default printer; each printed page lands as a PDF in $LANTANIA_PDF_DIR.
export LANTANIA_PDF_DIR=/tmp/lantania-pdf
if command -v cupsd >/dev/null 2>&1 && [ -x /usr/lib/cups/backend/cups-pdf ]; then
  lpstat -r >/dev/null 2>&1 || cupsd
  for _ in $(seq 50); do lpstat -r >/dev/null 2>&1 && break; sleep 0.1; done
  mkdir -p "$LANTANIA_PDF_DIR"
  # Pages keep the orientation they are printed in (the default GSCall lets Ghostscript turn them).
  grep -qs AutoRotatePages=/None /etc/cups/cups-pdf-PDF.conf || printf 'GSCall %s\nOut %s\n' \
    '%s -q -dCompatibilityLevel=%s -dNOPAUSE -dBATCH -dSAFER -sDEVICE=pdfwrite -sOutputFile="%s" -dAutoRotatePages=/None -dAutoFilterColorImages=false -dColorImageFilter=/FlateEncode -dPDFSETTINGS=/prepress -c -f %s' "$LANTANIA_PDF_DIR" > /etc/cups/cups-pdf-PDF.conf
  lpstat -v PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/PDF -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -E 2>/dev/null
  lpstat -d 2>/dev/null | grep -q ": PDF$" || lpadmin -d PDF
fi
