#!/usr/bin/env bash
# Builds every part (and stubs/), then runs each part's xunit tests under mono and Xvfb.
# Last line: "N passed, N failed"; exits non-zero on any failure.
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
# The programs are written for Hebrew Windows (dates day/month/year); Mono takes its culture from LANG.
export LANG=he_IL.UTF-8
passed=0; failed=0; status=0
nuget="${NUGET_PACKAGES:-$HOME/.nuget/packages}"
runner="$nuget/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# One X server for every test process (unless a display is given): an xvfb-run per class could meet the server of the
# class before still closing, and the forms then found no display.
if [ -z "${DISPLAY:-}" ]; then
  n=97; while [ -e "/tmp/.X11-unix/X$n" ] || [ -e "/tmp/.X$n-lock" ]; do n=$((n+1)); done
  Xvfb ":$n" -screen 0 1280x1024x24 -nolisten tcp > /dev/null 2>&1 & xvfb_pid=$!
  trap 'kill $xvfb_pid' EXIT
  for _ in $(seq 100); do [ -e "/tmp/.X11-unix/X$n" ] && break; sleep 0.1; done
  export DISPLAY=":$n"
fi
for proj in */tests/Tests.vbproj; do
  part=$(dirname "$(dirname "$proj")")
  if ! dotnet build -c Release "$proj" > "/tmp/build-$part.log" 2>&1; then
    echo "BUILD FAILED: $part"; grep -E "error" "/tmp/build-$part.log" | sort -u | head -40
    failed=$((failed+1)); status=1; continue
  fi
  out="$(dirname "$proj")/bin/Release/net48"
  # Each test class in a process of its own: the forms keep shared state (open forms, the results file) in a process.
  for cls in $(grep -ho '^Public Class [A-Za-z0-9_]*Tests' "$(dirname "$proj")"/*.vb | awk '{print $3}'); do
    xml="/tmp/xunit-$part-$cls.xml"; rm -f "$xml"
    (cd "$out" && timeout 600 mono "$runner" Tests.dll -parallel none -noshadow -class "Tests.$cls" -xml "$xml") || status=1
    if [ -f "$xml" ]; then
      p=$(grep -o 'passed="[0-9]*"' "$xml" | head -1 | tr -dc 0-9); f=$(grep -o 'failed="[0-9]*"' "$xml" | head -1 | tr -dc 0-9)
      passed=$((passed+${p:-0})); failed=$((failed+${f:-0}))
    else
      failed=$((failed+1)); status=1
    fi
  done
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && exit $status || exit 1
