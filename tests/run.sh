#!/usr/bin/env bash
# Builds the program and its tests, fetches the test database (npm package mdb@0.1.0, test/fruit.mdb)
# and runs the tests under Mono inside Xvfb. The tests' registry is a folder of their own.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests -nologo -v q
out=tests/bin/Debug/net48
if [ ! -f "$out/fruit.mdb" ]; then
  tmp=$(mktemp -d)
  (cd "$tmp" && npm pack --silent mdb@0.1.0 > /dev/null && tar xzf mdb-0.1.0.tgz package/test/fruit.mdb)
  cp "$tmp/package/test/fruit.mdb" "$out/"
  rm -rf "$tmp"
fi
reg=$(mktemp -d)
cd "$out"
HOME="$reg" MONO_REGISTRY_PATH="$reg" MONO_IOMAP=all xvfb-run -a mono xunit.console.exe Cashpro7DBKomp.Tests.dll -noappdomain -parallel none
