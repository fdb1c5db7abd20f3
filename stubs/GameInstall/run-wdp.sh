#!/bin/sh
# Starts the planner under Mono against this stand-in install:
#   run-wdp.sh <folder of WeaponDeliveryPlanner.exe>
# DISPLAY must name a running X server (e.g. Xvfb :99 -screen 0 1400x900x24 & DISPLAY=:99).
set -e
GAME=$(cd "$(dirname "$0")" && pwd)
# The planner lowercases the terrain path (install folder included): register the lowercase link.
GAME="$(dirname "$GAME")/gameinstall"
EXE_DIR=$(cd "$1" && pwd)
REG=${MONO_REGISTRY_PATH:-$(mktemp -d)}
KEY="$REG/LocalMachine/software/benchmark sims/falcon bms 4.37"
mkdir -p "$KEY"
cat > "$KEY/values.xml" <<XML
<values>
<value name="baseDir" type="string">$GAME</value>
<value name="curTheater" type="string">Korea</value>
<value name="PilotName" type="string">Viper</value>
<value name="PilotCallsign" type="string">Fang</value>
</values>
XML
cd "$EXE_DIR"
MONO_REGISTRY_PATH="$REG" MONO_IOMAP=all exec mono WeaponDeliveryPlanner.exe
