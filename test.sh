#!/usr/bin/env bash
# Builds every program and runs every test project under Mono (needs an X display).
set -e
cd "$(dirname "$0")"
dotnet build Programs.slnx -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
export MONO_IOMAP=all
# libgdiplus is not safe against the finalizer thread freeing fonts and graphics while the
# forms draw (a crash in about one run of fifty); a large nursery keeps the GC out of the runs.
export MONO_GC_PARAMS=nursery-size=512m
status=0
for t in */tests/bin/Debug/net48/*.Tests.dll; do
    timeout 900 mono "$runner" "$t" -parallel none -noshadow || status=1
done
exit $status
