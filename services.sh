# Starts the local services the tests and runs use; sourced by run-tests.sh (pids, wait_port, RUN set there).
:
