#!/bin/bash
# Builds the whole solution, starts the local services the tests use (loopback only),
# runs every test project under Mono and Xvfb, and prints the closing line "N passed, N failed".
cd "$(dirname "$0")"
export MONO_IOMAP=all
RUNNER_DIR=~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48
RUN=.run
rm -rf $RUN; mkdir -p $RUN
if ! dotnet build Dalrorio.sln -clp:ErrorsOnly -nologo > $RUN/build.log 2>&1; then
    cat $RUN/build.log
    echo "build failed"
    echo "0 passed, 1 failed"
    exit 1
fi
pids=()
cleanup() { for p in "${pids[@]}"; do kill "$p" 2>/dev/null; done; }
trap cleanup EXIT
wait_port() { for i in $(seq 1 120); do (exec 3<>/dev/tcp/127.0.0.1/$1) 2>/dev/null && return 0; sleep 0.5; done; echo "port $1 did not open"; return 1; }
# Services (each only where it is part of the build).
source ./services.sh
# A home of the run's own, with the folders a user's profile has (AppData, Local, Desktop): the code under test
# keeps 既定のフォルダ (Documents) and its admin data under HOME, and other runs on this machine would change them.
export HOME=$PWD/$RUN/home; mkdir -p "$HOME/.config" "$HOME/.local/share" "$HOME/Desktop"
# Temporary files of the run's own too (Path.GetTempPath reads TMPDIR), so runs side by side don't meet there.
export TMPDIR=$PWD/$RUN/tmp; mkdir -p "$TMPDIR"
passed=0; failed=0
for dll in tests/*/bin/Debug/net48/*.Tests.dll; do
    name=$(basename "$dll" .dll)
    # The program folder of the code under test is the runner's folder: a fresh copy per test project and run.
    mkdir -p "$RUN/$name" && cp -r "$RUNNER_DIR" "$RUN/$name/runner"
    # -noreset: Xvfb resets when its last client leaves (a ValraDex.exe a test ends), and a form the
    # runner opens during the reset finds no display.
    xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" mono "$RUN/$name/runner/xunit.console.exe" "$dll" -noshadow > "$RUN/$name.log" 2>&1
    cat "$RUN/$name.log" | grep -E "\[FAIL\]|Total:" 
    line=$(grep -E "Total: [0-9]+" "$RUN/$name.log" | tail -1)
    if [ -z "$line" ]; then tail -20 "$RUN/$name.log"; failed=$((failed+1)); continue; fi
    t=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$line"); e=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$line")
    f=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$line"); s=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$line")
    passed=$((passed + t - f - s)); failed=$((failed + f + e))
done
echo "$passed passed, $failed failed"
[ "$failed" = 0 ]
