#!/usr/bin/env bash
# Builds both programs, the stand-ins and the tests, then runs every test under Xvfb with Mono,
# from tests/bin (a copy of the install folder), with a HOME of its own for Mono's registry.
set -e
cd "$(dirname "$0")/.."
dotnet build YuzuTool.slnx
export MONO_IOMAP=all HOME="$(mktemp -d)"
cd tests/bin
xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe InstallTool.Tests.dll ToolUpdate.Tests.dll "$@" -parallel none -noappdomain
