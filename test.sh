#!/bin/sh
# Builds everything and runs every test under Mono (Windows Forms tests need a display: xvfb-run).
set -e
cd "$(dirname "$0")"
dotnet build IWebCF.slnx
XUNIT="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
xvfb-run -a mono "$XUNIT" \
    001_DotNetNukeModulesIWebCF/tests/bin/Debug/net48/DotNetNukeModulesIWebCF.Tests.dll \
    002_IWebCFExplorer/tests/bin/Debug/net48/IWebCFExplorer.Tests.dll \
    004_IWebCoreConnectorCF/tests/bin/Debug/net48/IWebCoreConnectorCF.Tests.dll \
    -parallel none -noshadow
