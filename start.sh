#!/usr/bin/env bash
# Starts a program by name with its arguments: ./start.sh CarPrint8DB [args...]
set -euo pipefail
cd "$(dirname "$0")"
name=${1:?usage: ./start.sh NAME [arguments...]}; shift
exe="bin/$name.exe"
if [ ! -f "$exe" ]; then
  echo "$name is not built yet: $exe is missing (build with ./test.sh or dotnet build Enterprise.sln)" >&2
  exit 1
fi
export MONO_IOMAP=all
if [ -z "${DISPLAY:-}" ]; then
  exec xvfb-run -a mono "$exe" "$@"
fi
exec mono "$exe" "$@"
