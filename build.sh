#!/usr/bin/env bash
# Builds both parts, the stand-ins in stubs/ and the tests; "bash build.sh test" also runs all
# tests under Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build TimeFerretProperties/tests/TimeFerretProperties.Tests.vbproj -nologo -v q -clp:ErrorsOnly
[ "${1:-}" = test ] || exit 0

runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
log=$(mktemp)
set +e
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" \
    TimeFerretProperties/tests/bin/Debug/net48/TimeFerretProperties.Tests.dll -noshadow -parallel none -verbose > "$log" 2>&1
status=$?
set -e
grep -v '\[STARTING\]\|\[FINISHED\]' "$log" || true

# Judged by each test's own result: under Mono the runner can crash while it unloads the test
# AppDomain after every test has finished, which must not hide or fake a result.
started=$(grep -c '\[STARTING\]' "$log" || true)
finished=$(grep -c '\[FINISHED\]' "$log" || true)
failed=$(grep -c '\[FAIL\]' "$log" || true)
echo "$((finished - failed)) passed, $((failed + started - finished)) failed"
if [ "$started" -gt 0 ] && [ "$started" -eq "$finished" ] && [ "$failed" -eq 0 ] && grep -q '^  Finished: ' "$log"; then
    [ "$status" -eq 0 ] || echo "(the runner exited with $status after every test had finished)"
    exit 0
fi
exit 1
