#!/bin/bash
# Builds and runs the tests: a fresh asajasocios database (MariaDB on 127.0.0.1:3308, loaded from
# src/BaseDeDatos/asajasocios.sql), then the xunit runner under Mono inside a virtual X display.
# PUERTO_PRUEBAS chooses another port (and data folder) for the test database.
set -e
export PUERTO_PRUEBAS=${PUERTO_PRUEBAS:-3308}
RAIZ=$(cd "$(dirname "$0")/.." && pwd)
"$RAIZ/stubs/Host/basedatos.sh" /tmp/asajasocios-pruebas-$PUERTO_PRUEBAS $PUERTO_PRUEBAS --fresh
dotnet build "$RAIZ/tests/Tests.vbproj" -nologo -v q -o "$RAIZ/tests/bin/pruebas-$PUERTO_PRUEBAS"
export MONO_IOMAP=all
xvfb-run -a -s "-screen 0 1600x1000x24" mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe \
    "$RAIZ/tests/bin/pruebas-$PUERTO_PRUEBAS/Tests.dll" -noshadow -parallel none "$@"
