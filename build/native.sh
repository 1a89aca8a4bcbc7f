#!/usr/bin/env bash
# Baut die nativen Stand-ins aus stubs/native (jede <name>.c wird lib<name>.so) in den Ordner $1.
# Aufruf: bash build/native.sh <Zielordner>
set -e
out="${1:?Zielordner fehlt}"
src="$(cd "$(dirname "$0")/../stubs/native" && pwd)"
mkdir -p "$out"
for c in "$src"/*.c; do
  gcc -shared -fPIC -O2 -std=gnu99 -Wall -Wno-unused-parameter -o "$out/lib$(basename "$c" .c).so" "$c"
done
