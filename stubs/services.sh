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
             rm -rf "$copy"; mkdir -p "$copy" && cp -a "$1"/. "$copy"/ && echo "$copy" ;;
    *) echo "$1" ;;
  esac
}

# Each stand-in below starts once: a second source finds its port answering and leaves it be.
# Debian packages: python3 (http.server), python3-aiosmtpd (SMTP receiver), openssl and
# ca-certificates-mono (cert-sync, from mono-complete) for the receiver's certificate.
LANTANIA_STUBS=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
LANTANIA_STATE=${TMPDIR:-/tmp}/lantania-stubs-$(id -u)
(umask 077; mkdir -p "$LANTANIA_STATE")
lantania_port_up() { (: </dev/tcp/127.0.0.1/"$1") 2>/dev/null; }
lantania_wait_port() { for _ in $(seq 50); do lantania_port_up "$1" && break; sleep 0.1; done; }

# The maker's web site (guides, help pages, update notes, terms, contact page, property-table
# updates): Python's http.server over stubs/www; LANTANIA_WWW replaces the maker's addresses.
export LANTANIA_WWW=http://127.0.0.1:8097
if ! lantania_port_up 8097; then
  setsid /usr/bin/python3 -m http.server 8097 --bind 127.0.0.1 --directory "$LANTANIA_STUBS/www" \
    >"$LANTANIA_STATE/www.log" 2>&1 </dev/null &
  lantania_wait_port 8097
fi

# The help desk's SMTP server (Send Help Request): stubs/smtp/receiver.py with STARTTLS under a
# certificate from a local CA, limited to the name localhost, that Mono trusts through cert-sync;
# each message is kept as a file in $LANTANIA_MAILDIR/new. LANTANIA_SMTP is the host:port.
export LANTANIA_SMTP=localhost:2597 LANTANIA_MAILDIR=$LANTANIA_STATE/mail
if ! lantania_port_up 2597; then
  (
    set -e
    umask 077
    cd "$LANTANIA_STATE"
    if [ ! -s smtp.crt ]; then
      openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=LantaNia stand-in CA" \
        -keyout ca.key -out ca.crt -addext "basicConstraints=critical,CA:TRUE" \
        -addext "keyUsage=critical,keyCertSign,cRLSign" -addext "nameConstraints=critical,permitted;DNS:localhost"
      openssl req -newkey rsa:2048 -nodes -subj "/CN=localhost" -keyout smtp.key -out smtp.csr
      printf 'subjectAltName=DNS:localhost\nextendedKeyUsage=serverAuth\n' >smtp.ext
      openssl x509 -req -in smtp.csr -CA ca.crt -CAkey ca.key -CAcreateserial -days 3650 \
        -extfile smtp.ext -out smtp.crt
    fi
    cert-sync --quiet --user ca.crt
  ) >"$LANTANIA_STATE/smtp-cert.log" 2>&1 || echo "services.sh: see $LANTANIA_STATE/smtp-cert.log" >&2
  setsid /usr/bin/python3 -W ignore "$LANTANIA_STUBS/smtp/receiver.py" 127.0.0.1 2597 \
    "$LANTANIA_STATE/smtp.crt" "$LANTANIA_STATE/smtp.key" "$LANTANIA_MAILDIR" \
    >"$LANTANIA_STATE/smtp.log" 2>&1 </dev/null &
  lantania_wait_port 2597
fi

# calc.exe (Applications > Calculator) is found on PATH: stubs/bin holds the stand-in that starts xcalc.
export PATH="$LANTANIA_STUBS/bin:$PATH"
# The printer: the user's Windows printer is stood in for by Debian's CUPS (cupsd) with a cups-pdf queue
# named PDF, set as the default printer; each printed page lands as a PDF in $LANTANIA_PDF_DIR.
# Debian packages: cups, printer-driver-cups-pdf (with Ghostscript), poppler-utils to read the PDFs.
export LANTANIA_PDF_DIR=/tmp/lantania-pdf
if command -v cupsd >/dev/null 2>&1 && [ -x /usr/lib/cups/backend/cups-pdf ]; then
  # lpstat -r answers 0 either way: its words tell whether the scheduler runs.
  lpstat -r 2>/dev/null | grep -q "is running" || cupsd
  for _ in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.1; done
  mkdir -p "$LANTANIA_PDF_DIR"
  # Pages keep the orientation they are printed in (the default GSCall lets Ghostscript turn them);
  # each file is named by its job number, as the PostScript carries no title.
  grep -qs "^Label 1" /etc/cups/cups-pdf-PDF.conf || printf 'GSCall %s\nOut %s\nLabel 1\n' \
    '%s -q -dCompatibilityLevel=%s -dNOPAUSE -dBATCH -dSAFER -sDEVICE=pdfwrite -sOutputFile="%s" -dAutoRotatePages=/None -dAutoFilterColorImages=false -dColorImageFilter=/FlateEncode -dPDFSETTINGS=/prepress -c -f %s' "$LANTANIA_PDF_DIR" > /etc/cups/cups-pdf-PDF.conf
  # A raw queue hands cups-pdf the PostScript as Mono drew it: Mono lays a landscape page out turned
  # and also asks CUPS for landscape, which CUPS's pstops filter would turn again from page 2 on.
  lpoptions -p PDF 2>/dev/null | grep -q "Local Raw Printer" || { lpadmin -x PDF 2>/dev/null || true; lpadmin -p PDF -v cups-pdf:/PDF -m raw -E 2>/dev/null; }
  lpstat -d 2>/dev/null | grep -q ": PDF$" || lpadmin -d PDF
fi
