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
