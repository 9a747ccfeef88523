# Sourced: uses the display there is, or starts an Xvfb (with -noreset, so that WinForms keeps its
# connection) whose id goes into $pids for the caller to end.
pids=${pids:-}
if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:$((90 + RANDOM % 100))
  Xvfb "$DISPLAY" -screen 0 1280x1024x24 -noreset >/dev/null 2>&1 &
  pids="$pids $!"
  sleep 1
fi
