#!/usr/bin/env bash
# The start: builds the command and the two stand-ins, prepares a folder in which the code's Windows
# paths resolve, and starts the CAD host stand-in there (under Xvfb when there is no display).
#   c:\DRAOPT.ai\…           links named so in .run/ (and .run/C:/DRAOPT.ai for the agent's folder)
#   %USERPROFILE%\.local\bin\claude.exe   a link to the Claude Code stand-in in $HOME/.local/bin
# An argument is passed to the host as its version, e.g. "10,0,7,0" to try the refusal.
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$root/stubs/CadHost/CadHost.vbproj" -nologo -v q
dotnet build "$root/stubs/claude/claude.vbproj" -nologo -v q
run=$root/.run
mkdir -p "$run/C:" "$HOME/.local/bin"
ln -sfn "$root/src/DRAOPT.ai" "$run/C:/DRAOPT.ai"
ln -sfn "$root/src/DRAOPT.ai" "$run/C:\\DRAOPT.ai"
for f in CLAUDE.md DRACAD_SKILL.md; do ln -sfn "$root/src/DRAOPT.ai/$f" "$run/c:\\DRAOPT.ai\\$f"; done
ln -sfn "$root/stubs/claude/bin/Debug/net48/claude.exe" "$HOME/.local/bin/claude.exe"
cd "$run"
host=$root/stubs/CadHost/bin/Debug/net48/CadHost.exe
if [ -n "$DISPLAY" ]; then exec mono "$host" "$@"; else exec xvfb-run -a mono "$host" "$@"; fi
