#!/bin/bash
# Starts the program: the association's database (MariaDB on 127.0.0.1:3307, data in
# ~/.asajasocios, created and loaded from src/BaseDeDatos/asajasocios.sql the first time) and the
# stand-in host with the plug-in, under Mono.
set -e
RAIZ=$(cd "$(dirname "$0")/../.." && pwd)
"$RAIZ/stubs/Host/basedatos.sh" "$HOME/.asajasocios" 3307
dotnet build "$RAIZ/stubs/Host/Host.vbproj" -nologo -v q -o "$RAIZ/stubs/Host/bin/programa"
export MONO_IOMAP=all
exec mono "$RAIZ/stubs/Host/bin/programa/Anfitrion.exe" "$@"
