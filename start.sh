#!/bin/sh
# Starts the converter under Mono, as an installer would leave it: builds it if needed and puts
# the shipped unit data in <ApplicationData>/ZenUnit when it is missing. Arguments go on to the
# program (/editor also opens the Editor).
cd "$(dirname "$0")"
dotnet build src -o build -nologo -v q -clp:ErrorsOnly || exit 1
data="${XDG_CONFIG_HOME:-$HOME/.config}/ZenUnit"
mkdir -p "$data"
[ -f "$data/conversion_data.dat" ] || cp src/conversion_data.dat "$data/"
exec mono build/ZenUnitConverter.exe "$@"
