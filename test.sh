#!/usr/bin/env bash
# Builds everything (the library, both programs, the stand-ins under stubs/, the tests) and runs all tests.
set -u
cd "$(dirname "$0")"
gcc -shared -fPIC -O2 -o stubs/ptyline/libptyline.so stubs/ptyline/ptyline.c -ldl || exit 1
dotnet build all.slnx -nologo -v q || exit 1
runner=~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe
passed=0; failed=0
for dll in tests/*/bin/Debug/net48/*.Tests.dll; do
  for try in 1 2 3; do  # xvfb-run -a now and then fails to start its X server: start it again
    out=$(LD_PRELOAD=$PWD/stubs/ptyline/libptyline.so timeout 1200 xvfb-run -a mono "$runner" "$dll" -parallel none -verbose 2>&1)
    echo "$out" | grep -q "Xvfb failed to start" || break
    sleep 2
  done
  echo "$out"
  line=$(echo "$out" | grep -E "Total: [0-9]+" | tail -1)
  t=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/'); f=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/'); e=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
  [ -n "$line" ] || { failed=$((failed+1)); continue; }
  passed=$((passed+t-f)); failed=$((failed+f+e))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
