#!/usr/bin/env bash
# Starts one part's program, e.g. ./run.sh 004 [file]: builds it, then runs it under Mono
# (under Xvfb when no display is set) in the Japanese locale its users run it in.
set -eu
here=$(cd "$(dirname "$0")" && pwd)
src=$(echo "$here/$1"_*/src)
shift
dotnet build "$src" -nologo -v q >/dev/null
export LANG=ja_JP.UTF-8 MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then exec mono "$src"/bin/Debug/net48/*.exe "$@"; fi
exec xvfb-run -a mono "$src"/bin/Debug/net48/*.exe "$@"
