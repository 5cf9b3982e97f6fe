#!/usr/bin/env bash
# Builds both parts, the stand-ins in stubs/ and the tests; "bash build.sh test" also runs all
# tests under Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build 002_TimeFerretProperties/tests/TimeFerretProperties.Tests.vbproj -nologo -v q -clp:ErrorsOnly
[ "${1:-}" = test ] || exit 0

runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
set +e
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" \
    002_TimeFerretProperties/tests/bin/Debug/net48/TimeFerretProperties.Tests.dll -noshadow -parallel none | tee /tmp/timeferret-tests.log
status=${PIPESTATUS[0]}
set -e
# The closing line in the plain form: N passed, N failed.
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' /tmp/timeferret-tests.log |
    { read -r total errors failed skipped && echo "$((total - errors - failed - skipped)) passed, $((failed + errors)) failed, $skipped skipped"; }
exit "$status"
