#!/usr/bin/env bash
# Builds the program and its tests, and runs the tests under Mono and Xvfb on a MariaDB server of
# their own (its data in a temporary folder, on port 3307). Ends with "N passed, N failed".
set -u
cd "$(dirname "$0")"
dotnet build tests/Productos.Tests.vbproj -v q -nologo -clp:ErrorsOnly || exit 1
datos=$(mktemp -d /tmp/productos-pruebas.XXXXXX)
mariadb-install-db --no-defaults --user=root --datadir="$datos/data" >/dev/null 2>&1 || exit 1
mariadbd --no-defaults --user=root --datadir="$datos/data" --socket="$datos/sock" --port=3307 --bind-address=localhost >"$datos/log" 2>&1 &
servidor=$!
for i in $(seq 60); do [ -S "$datos/sock" ] && break; sleep 1; done
mysql -uroot -S "$datos/sock" < src/schema.sql && mysql -uroot -S "$datos/sock" < stubs/schema.sql || exit 1
export PRODUCTOS_CONEXION="Server=localhost;Port=3307;User ID=productos;Password=productos;Database=Productos;"
export MONO_IOMAP=all LANG=C.UTF-8
# The runner goes beside the tests, so that the program's start folder is the tests' own.
cp ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.* tests/bin/Debug/net48/
xvfb-run -a -s "-screen 0 1920x1080x24" mono tests/bin/Debug/net48/xunit.console.exe tests/bin/Debug/net48/Productos.Tests.dll -noshadow -parallel none -noappdomain 2>&1 | tee "$datos/salida"
kill "$servidor"; wait "$servidor" 2>/dev/null
resumen=$(grep -E "Total: [0-9]+" "$datos/salida" | tail -1)
rm -rf "$datos"
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$resumen"); errores=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$resumen")
fallos=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$resumen"); omitidos=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$resumen")
[ -n "$resumen" ] || { echo "0 passed, 1 failed"; exit 1; }
echo "$((total - fallos - omitidos)) passed, $((fallos + errores)) failed"
[ "$((fallos + errores))" -eq 0 ] && [ "$total" -gt 0 ]
