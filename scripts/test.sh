#!/usr/bin/env bash
# Builds everything and runs every test; the tests start and stop the stand-ins they need.
# Ends with one line: "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")/.."
bash scripts/setup.sh || exit 1
rm -rf TestResults
export MONO_IOMAP=all
xvfb-run -a dotnet test tests/PridanorCycleCount.Tests -c Release --no-build -nologo \
  --logger "trx;LogFileName=results.trx" --results-directory TestResults
rc=$?
python3 - TestResults/results.trx <<'PY'
import sys, re
try:
    text = open(sys.argv[1], encoding="utf-8-sig").read()
    c = re.search(r"<Counters [^>]*", text).group(0)
    get = lambda k: int(re.search(k + r'="(\d+)"', c).group(1))
    print(f"{get('passed')} passed, {get('failed') + get('error') + get('timeout') + get('aborted')} failed")
except Exception as e:
    print("0 passed, 1 failed")
PY
exit $rc
