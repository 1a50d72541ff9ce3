#!/usr/bin/env bash
# Builds the program when needed and starts it on this display (on Xvfb when there is none).
set -e
cd "$(dirname "$0")"
. ./deps.sh mono-runtime libmono-system-windows-forms4.0-cil xvfb xauth xchm
dotnet build src/StopWatch.vbproj -nologo -v q
# First run: the Windows installer made the prefs key with the "Just Installed" marker, from which
# the program writes its defaults. Under Mono the registry is a folder of files.
key="$HOME/.mono/registry/CurrentUser/software/ultimate stopwatch"
if [ ! -e "$key/values.xml" ]; then
  mkdir -p "$key"
  printf '<values>\n<value name="Just Installed" type="string">True</value>\n</values>\n' > "$key/values.xml"
fi
# Help opens stopwatch.chm in the program that MONO_HELP_VIEWER names.
export MONO_HELP_VIEWER=${MONO_HELP_VIEWER:-xchm}
if [ -n "$DISPLAY" ]; then exec mono src/bin/Debug/net48/StopWatch.exe; fi
exec xvfb-run -a mono src/bin/Debug/net48/StopWatch.exe
