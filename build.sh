#!/bin/bash
# Builds every part and runs the tests under Mono. Usage: bash build.sh
set -e
cd "$(dirname "$0")"
for p in 003_BrineRix/src/BrineRix.vbproj 001_updater/src/updater.vbproj 002_Wdic/src/Wdic.vbproj tests/Tests.vbproj; do
  dotnet build -nologo -v q "$p"
done
set +e
# A fresh settings folder for each run: the engine copies its databases there, the program its settings.
export XDG_CONFIG_HOME=$(mktemp -d)
# The runner starts from the tests' own folder, so the program's files (Help, Skin) sit beside it.
# It runs them in its own domain, with the tests' binding redirects, so Mono has no domain to unload.
cp ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit* tests/bin/Debug/net48/
cp tests/bin/Debug/net48/Tests.dll.config tests/bin/Debug/net48/xunit.console.exe.config
rm -f tests/bin/results.xml
mono tests/bin/Debug/net48/xunit.console.exe tests/bin/Debug/net48/Tests.dll -noshadow -appdomains denied -parallel none -xml tests/bin/results.xml
rc=$?
python3 - <<'PY' || rc=1
import xml.etree.ElementTree as E
a = E.parse("tests/bin/results.xml").getroot().find("assembly")
print(f"{a.get('passed')} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed")
PY
exit $rc
