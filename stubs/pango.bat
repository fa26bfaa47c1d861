#!/bin/sh
# Stand-in for the game's launcher pango.bat: it does not start the game, it only says that
# it would, and appends that line to launch.log in its own folder.
dir=$(cd "$(dirname "$0")" && pwd)
line="The game would start here with $dir/pango.exe"
echo "$line"
echo "$line" >> "$dir/launch.log"
