#!/usr/bin/env bash
# Builds the solution and runs every test under one Xvfb; prints "N passed, N failed".
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build HGM.slnx -c Debug -nologo -v q || exit 1
# Xvfb picks a free display itself and writes its number once it accepts connections, so runs side by side
# never share (and then lose) one server; -noreset keeps it from resetting as one test run's last client goes,
# which the next run's first connection could meet and fail on.
dfile=$(mktemp)
Xvfb -displayfd 3 -nolisten tcp -noreset 3>"$dfile" >/dev/null 2>&1 &
xpid=$!
for i in $(seq 100); do [ -s "$dfile" ] && break; sleep 0.2; done
export DISPLAY=:$(head -n1 "$dfile")
rm -f "$dfile"
rm -rf TestResults
rc=0
# Mono's file dialogs keep their last folder in ~/.mono/mwf_config and hang on one that is gone: the tests get a
# home of their own, so no earlier run (or deleted clone) leaves one behind.
export DOTNET_CLI_HOME="$HOME" NUGET_PACKAGES="${NUGET_PACKAGES:-$HOME/.nuget/packages}"
testhome=$(mktemp -d)
for p in tests/*/*.vbproj; do
  HOME="$testhome" timeout 1200 dotnet test "$p" --no-build -nologo --logger "trx;LogFileName=$(basename "$p" .vbproj).trx" --results-directory TestResults || rc=1
done
kill $xpid 2>/dev/null
rm -rf "$testhome"
python3 - <<'PY'
import glob, re
p = f = 0
for t in glob.glob("TestResults/*.trx"):
    s = open(t, encoding="utf-8").read()
    m = re.search(r'<Counters [^>]*', s)
    if m:
        p += int(re.search(r'passed="(\d+)"', m.group(0)).group(1))
        f += int(re.search(r'failed="(\d+)"', m.group(0)).group(1))
print(f"{p} passed, {f} failed")
PY
exit $rc
