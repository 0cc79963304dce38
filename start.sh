#!/bin/bash
# Starts Zaltarex: ./start.sh [database.pgco]
# Builds the program, lays out its folders ("C:\Program Files\Zaltarex\...") in run/ and starts it
# there under Mono with MONO_IOMAP=all, so that those paths resolve inside run/.
set -e
root=$(cd "$(dirname "$0")" && pwd)
args=()
for arg in "$@"; do
    if [ -e "$arg" ]; then arg=$(realpath "$arg"); fi
    args+=("$arg")
done
dotnet build "$root/Zaltarex.slnx" -nologo -v q >/dev/null
app="$root/run/C:/Program Files/Zaltarex"
mkdir -p "$app/httpd" "$app/CodeX/settings"
cp -r "$root/stubs/abyssws/bin/Debug/net48/." "$app/httpd/"
cp "$root/src/CodeX/usermanual.pdf" "$app/CodeX/"
export PATH="$root/stubs/taskkill:$PATH" MONO_IOMAP=all
cd "$root/run"
exec mono "$root/src/bin/Debug/net48/Zaltarex.exe" "${args[@]}"
