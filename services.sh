# Starts the local services the tests and runs use; sourced by run-tests.sh (pids, wait_port, RUN set there).
# Blob storage: azurite on 127.0.0.1:10000 (account devstoreaccount1).
[ -x stubs/azurite/node_modules/.bin/azurite-blob ] || (cd stubs/azurite && npm ci --no-audit --no-fund >/dev/null 2>&1)
rm -rf "$RUN/azurite"
stubs/azurite/node_modules/.bin/azurite-blob --blobHost 127.0.0.1 --blobPort 10000 --location "$RUN/azurite" --silent > "$RUN/azurite.log" 2>&1 &
pids+=($!)
wait_port 10000
# Cloud service replacement (stubs/DalrorioCloudServer) on 127.0.0.1:18080.
rm -rf "$RUN/cloud"
mono stubs/DalrorioCloudServer/bin/Debug/net48/DalrorioCloudServer.exe "$RUN/cloud" > "$RUN/cloud.log" 2>&1 &
pids+=($!)
wait_port 18080
# Premium service replacement (stubs/PremiumServer) on 127.0.0.1:18081, once it is built.
if [ -f stubs/PremiumServer/bin/Debug/net48/PremiumServer.exe ]; then
    rm -rf "$RUN/premium"
    mono stubs/PremiumServer/bin/Debug/net48/PremiumServer.exe "$RUN/premium" > "$RUN/premium.log" 2>&1 &
    pids+=($!)
    wait_port 18081
fi
