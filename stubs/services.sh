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
# The program lower-cases its own folder (Set_Globals) and Mono matches letter case, so a folder
# with capitals is reached through a lower-case link.
lower_dir() {
  case "$1" in
    *[A-Z]*) local link="/tmp/lantania-$(printf %s "$1" | md5sum | cut -c1-8)"
             ln -sfn "$1" "$link"; echo "$link" ;;
    *) echo "$1" ;;
  esac
}
