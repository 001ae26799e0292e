#!/usr/bin/env bash
# JalviTix: ./jalvitix.sh start   builds and starts the program on the current display
#           ./jalvitix.sh test    builds and runs the tests under Xvfb, on a fresh catalog
# Both prepare what a user's machine holds: the working folder run/ with C:/SierraDocs/...,
# the executable at programfiles\Sistemas SIERRA\Lista de Espera\JalviTix.Exe, and the
# SQL Server stand-in (stubs/SqlServer) listening on 127.0.0.1:1433.
set -euo pipefail
modo=${1:?usage: ./jalvitix.sh start|test}
raiz=$(cd "$(dirname "$0")" && pwd)
trabajo=$raiz/run
instal="$trabajo/ProgramFiles/Sistemas SIERRA/Lista de Espera"

dotnet build "$raiz/stubs/SqlServer" -nologo -v q
dotnet build "$raiz/$([ "$modo" = test ] && echo tests || echo src)" -nologo -v q

[ "$modo" = test ] && rm -rf "$trabajo"
mkdir -p "$trabajo/C:/SierraDocs/Pdv" "$instal"
ln -sfn C: "$trabajo/c:"
cp "$raiz/src/CnxLis.txt" "$trabajo/C:/SierraDocs/Pdv/CnxLis.txt"
cp "$raiz"/src/bin/Debug/net48/*.dll "$instal/"
cp "$raiz/src/bin/Debug/net48/JalviTix.exe" "$instal/JalviTix.Exe"

dotnet "$raiz/stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll" "$trabajo/datos" "$raiz/src/BDLis.sql" &
servidor=$!
trap 'kill $servidor' EXIT
until (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; do kill -0 $servidor; sleep 0.2; done

cd "$trabajo"
export MONO_IOMAP=all programfiles="$trabajo/ProgramFiles"
if [ "$modo" = test ]; then
    xvfb-run -a -s "-screen 0 1024x768x24" mono "$raiz/tests/bin/Debug/net48/Pruebas.exe"
else
    mono "$instal/JalviTix.Exe"
fi
