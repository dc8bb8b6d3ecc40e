#!/bin/bash
# The test command: builds everything, then runs the tests under Mono with the stand-ins running.
# The tests get an empty /Program Files of their own (a private tmpfs) and their own registry
# (HOME), so what the program keeps on this machine is left alone. Ends on "N passed, N failed".
set -e
cd "$(dirname "$0")/.."
dotnet build -nologo -v q EmailDoubleEncrypter.sln
mkdir -p "/Program Files"
exec unshare --mount bash -c '
    set -e
    mount -t tmpfs tmpfs "/Program Files"
    export HOME=$(mktemp -d) DOTNET_NOLOGO=1 MAILBOX=$(mktemp -d)
    source stubs/services.sh
    set +e
    dotnet test --no-build --logger "console;verbosity=normal" tests/EmailDoubleEncrypter.Tests.vbproj "$@" | tee "$HOME/test.log"
    status=${PIPESTATUS[0]}
    passed=$(grep -c "^\s*Passed " "$HOME/test.log")
    failed=$(grep -c "^\s*Failed " "$HOME/test.log")
    echo "$passed passed, $failed failed"
    exit $status' run "$@"
