#!/usr/bin/env bash
# Installs the browser that the tests drive, starts the page (start.sh) and runs the tests.
set -euo pipefail
cd "$(dirname "$0")"
if ! dpkg -s chromium chromium-driver >/dev/null 2>&1; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends chromium chromium-driver
fi
./start.sh
dotnet test tests
