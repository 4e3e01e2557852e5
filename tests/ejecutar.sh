#!/bin/bash
# Builds and runs the tests: a fresh asajasocios database (MariaDB on 127.0.0.1:3308, loaded from
# src/BaseDeDatos/asajasocios.sql), then the xunit runner under Mono inside a virtual X display.
set -e
RAIZ=$(cd "$(dirname "$0")/.." && pwd)
"$RAIZ/stubs/Host/basedatos.sh" /tmp/asajasocios-pruebas 3308 --fresh
dotnet build "$RAIZ/tests/Tests.vbproj" -nologo -v q -o "$RAIZ/tests/bin/pruebas"
export MONO_IOMAP=all
xvfb-run -a -s "-screen 0 1600x1000x24" mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe \
    "$RAIZ/tests/bin/pruebas/Tests.dll" -noshadow -parallel none "$@"
