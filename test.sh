#!/usr/bin/env bash
# Builds the three programs and their tests, then runs every test under Mono (under Xvfb, where
# windows open) and prints the totals as "N passed, N failed". Exits non-zero on any failure.
set -u
cd "$(dirname "$0")"
dotnet build Melnezo.sln -nologo -v q || exit 1
export LANG=ja_JP.UTF-8 LC_ALL=ja_JP.UTF-8
passed=0; failed=0; status=0
run() { # $1 test folder, rest: environment
  local dir=tests/$1/bin/Debug/net48 out
  shift
  out=$(cd "$dir" && env "$@" timeout 1500 xvfb-run -a -s "-screen 0 1280x1024x24" mono ./xunit.console.exe "$PWD/$(ls *.Tests.dll)" -noshadow -noappdomain 2>&1)
  local rc=$?
  echo "$out"
  local line=$(echo "$out" | grep -E "Total: [0-9]+" | tail -1)
  if [ -z "$line" ]; then status=1; failed=$((failed+1)); return; fi
  local t=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/') e=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/') \
        f=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/') s=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
  passed=$((passed + t - f - s)); failed=$((failed + f + e))
  [ $rc -eq 0 ] || status=1
}
run VupPg.Tests MONO_IOMAP=all
run SystemRestore.Tests
run Melnezo.Tests MONO_IOMAP=all
echo "$passed passed, $failed failed"
[ $failed -eq 0 ] || status=1
exit $status
