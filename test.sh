#!/usr/bin/env bash
# Builds the program, the stand-ins and the tests, starts Xvfb (where no DISPLAY is set) and the
# stand-in ChubCay service, runs all the tests under Mono, and stops what it started.
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build tests/Freeport2.Tests.vbproj -nologo -v q && dotnet build stubs/ChubCay/ChubCayStub.vbproj -nologo -v q || exit 1
started=()
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :97 -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 & started+=($!)
  export DISPLAY=:97
  for _ in $(seq 50); do [ -e /tmp/.X11-unix/X97 ] && break; sleep 0.1; done
fi
mono stubs/ChubCay/bin/ChubCayHost.exe & started+=($!)
for _ in $(seq 100); do (echo > /dev/tcp/127.0.0.1/8087) 2>/dev/null && break; sleep 0.2; done
runner="$(dotnet nuget locals global-packages --list | sed 's/^[^:]*: *//')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
home=$(mktemp -d)   # a fresh ~/.mono/registry for the tests
cp stubs/ChubCay/App_Data/service.txt "$home/"   # the tests change the service's settings for a while
run() {
  HOME=$home timeout 300 mono "$runner" tests/bin/Debug/net48/Freeport2.Tests.dll -parallel none -noshadow -verbose | tee "$home/out"
  return "${PIPESTATUS[0]}"
}
# Mono's WinForms now and then fails in its own drawing code under Xvfb (a GDI+ error, then a
# hang, or a crash); a failed run is run once more, from the service's own settings, so that only
# a fault seen twice fails.
run || { echo "The test run failed; running it once more."; cp "$home/service.txt" stubs/ChubCay/App_Data/; run; }
rc=$?
kill "${started[@]}" 2>/dev/null
cp "$home/service.txt" stubs/ChubCay/App_Data/
grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' "$home/out" | awk -F'[:,] *' '{print $2-$4-$6-$8 " passed, " $4+$6 " failed, " $8 " skipped"}'
rm -rf "$home"
exit $rc
