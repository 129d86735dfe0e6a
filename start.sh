#!/usr/bin/env bash
# Starts the product screen: MariaDB if it is not running, the schema if it is not loaded, then
# the program under Mono, on the display or under Xvfb where there is none.
set -e
cd "$(dirname "$0")"
if ! mysqladmin -uroot status >/dev/null 2>&1; then
  (mysqld_safe --user=mysql >/dev/null 2>&1 &)
  for i in $(seq 60); do mysqladmin -uroot status >/dev/null 2>&1 && break; sleep 1; done
fi
mysql -uroot < src/schema.sql
mysql -uroot < stubs/schema.sql
dotnet build src/Productos.vbproj -c Release -v q -nologo
export MONO_IOMAP=all LANG=C.UTF-8
if [ -n "$DISPLAY" ]; then
  exec mono src/bin/Release/net48/Productos.exe
else
  exec xvfb-run -a -s "-screen 0 1920x1080x24" mono src/bin/Release/net48/Productos.exe
fi
