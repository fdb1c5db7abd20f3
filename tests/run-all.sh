#!/usr/bin/env bash
# Builds every part and runs every test project under Mono (with an X display for the controls).
# Ends with a line "N passed, N failed"; fails when a test fails or none ran.
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build WeaponDeliveryPlanner.sln -nologo -v q || exit 1
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :97 -screen 0 1400x900x24 >/dev/null 2>&1 &
  XVFB_PID=$!
  trap 'kill $XVFB_PID 2>/dev/null' EXIT
  export DISPLAY=:97
  sleep 2
fi
export MONO_IOMAP=all
RUNNER_DIR=$(dirname "$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)")
RESULTS=$(mktemp -d)
# A home of their own: Mono's file dialogs start from the folder kept in ~/.mono/mwf_config, and a
# folder that is gone there (with no ~/Desktop) stops a dialog on a message box.
mkdir "$RESULTS/home"; export HOME="$RESULTS/home"
passed=0; failed=0
for dll in tests/*/bin/Debug/*.Tests.dll; do
  name=$(basename "$dll" .dll)
  # The runner sits beside the tests and runs them in its own domain, so the program finds its
  # folder as when it is started, and no domain unload waits on Mono's WinForms finalizers.
  cp "$RUNNER_DIR"/xunit.* "$(dirname "$dll")/"
  (cd "$(dirname "$dll")" && timeout 900 mono ./xunit.console.exe "$name.dll" -noshadow -noappdomain -parallel none -xml "$RESULTS/$name.xml")
  if [ -f "$RESULTS/$name.xml" ]; then
    p=$(grep -o '<assembly [^>]*' "$RESULTS/$name.xml" | grep -o ' passed="[0-9]*"' | grep -o '[0-9]*')
    f=$(grep -o '<assembly [^>]*' "$RESULTS/$name.xml" | grep -o ' failed="[0-9]*"' | grep -o '[0-9]*')
    e=$(grep -o '<assembly [^>]*' "$RESULTS/$name.xml" | grep -o ' errors="[0-9]*"' | grep -o '[0-9]*')
    passed=$((passed + ${p:-0})); failed=$((failed + ${f:-0} + ${e:-0}))
  else
    echo "$name: no results"; failed=$((failed + 1))
  fi
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
