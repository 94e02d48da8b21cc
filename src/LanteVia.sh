#!/usr/bin/env bash
# Starts LanteVia on Debian: installs what is missing, starts MariaDB and CUPS, creates the
# scc_inventarios database (schema loaded once), the ODBC data sources, the registry values that
# class_ConexionODBC.CrearConexion reads, and a PDF printer; then runs the program under Mono.
# With --setup it does all of that but does not start the program.
set -euo pipefail

here="$(cd "$(dirname "$0")" && pwd)"
DB=scc_inventarios
DB_USER=lantevia
DB_PASS=lantevia
REM_USER=remoto
REM_PASS=remoto
SUDO=""
[ "$(id -u)" = 0 ] || SUDO=sudo

falla() { echo "LanteVia: $*" >&2; exit 1; }

# Debian packages, only the missing ones.
faltan=""
for p in mariadb-server unixodbc odbc-mariadb mono-complete xvfb xauth cups printer-driver-cups-pdf poppler-utils; do
    dpkg-query -W -f='${Status}' "$p" 2>/dev/null | grep -q "ok installed" || faltan="$faltan $p"
done
if [ -n "$faltan" ]; then
    $SUDO apt-get update -qq >/dev/null || falla "apt-get update fallo"
    $SUDO env DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $faltan >/dev/null || falla "no se pudo instalar:$faltan"
fi

# The program was written for MySQL without strict mode (an empty text into a number column is
# stored as 0), so the server runs in that mode.
cnf=/etc/mysql/mariadb.conf.d/60-lantevia.cnf
if [ ! -f "$cnf" ]; then
    printf '[mysqld]\nsql_mode=NO_ENGINE_SUBSTITUTION\n' | $SUDO tee "$cnf" >/dev/null
    $SUDO mysqladmin shutdown >/dev/null 2>&1 || true
fi

# MariaDB running and answering.
if ! $SUDO mysqladmin ping --silent >/dev/null 2>&1; then
    $SUDO service mariadb start >/dev/null 2>&1 || ($SUDO nohup mysqld_safe >/dev/null 2>&1 &)
    for _ in $(seq 60); do $SUDO mysqladmin ping --silent >/dev/null 2>&1 && break; sleep 1; done
    $SUDO mysqladmin ping --silent >/dev/null 2>&1 || falla "MariaDB no responde"
fi

# Database and schema, only the first time; a failed load leaves no half database behind.
if [ -z "$($SUDO mysql -uroot -N -e "SHOW DATABASES LIKE '$DB'")" ]; then
    $SUDO mysql -uroot -e "CREATE DATABASE $DB CHARACTER SET latin1 COLLATE latin1_swedish_ci"
    if ! $SUDO mysql -uroot "$DB" < "$here/Database/scc_inventarios.sql"; then
        $SUDO mysql -uroot -e "DROP DATABASE $DB"
        falla "no se pudo cargar Database/scc_inventarios.sql"
    fi
fi
$SUDO mysql -uroot -e "CREATE USER IF NOT EXISTS '$DB_USER'@'localhost' IDENTIFIED BY '$DB_PASS';
    GRANT ALL PRIVILEGES ON $DB.* TO '$DB_USER'@'localhost';"

# Stand-ins for the two outside databases of class_ConexionRemota, each loaded once from stubs/:
# the exchange database of conf_remoto and the web shop of conf_com, with the user they share.
for par in scc_intercambio:remoto.sql tienda_web:tienda.sql; do
    base=${par%%:*}; sql="$here/../stubs/${par#*:}"
    if [ -z "$($SUDO mysql -uroot -N -e "SHOW DATABASES LIKE '$base'")" ]; then
        $SUDO mysql -uroot -e "CREATE DATABASE $base CHARACTER SET latin1 COLLATE latin1_swedish_ci"
        if ! $SUDO mysql -uroot "$base" < "$sql"; then
            $SUDO mysql -uroot -e "DROP DATABASE $base"
            falla "no se pudo cargar $sql"
        fi
    fi
    $SUDO mysql -uroot -e "CREATE USER IF NOT EXISTS '$REM_USER'@'localhost' IDENTIFIED BY '$REM_PASS';
        GRANT ALL PRIVILEGES ON $base.* TO '$REM_USER'@'localhost';"
done

# The MariaDB driver as Debian registers it (Threading=0) lets the driver manager pass calls from
# several threads at once; Mono frees statements from its finalizer thread while the program uses
# the same connection, which hangs or corrupts it. This entry has the driver manager serialise them.
if ! grep -q '^\[MariaDB LanteVia\]' /etc/odbcinst.ini 2>/dev/null; then
    printf '\n[MariaDB LanteVia]\nDescription=MariaDB Connector/ODBC, calls serialised\nDriver=libmaodbc.so\nThreading=3\n' | $SUDO tee -a /etc/odbcinst.ini >/dev/null
fi

# ODBC data sources: scc_inventarios for the program, sccprof for the connection test and the
# remote connection.
ini=/etc/odbc.ini
nuevo="$( { [ -f "$ini" ] && awk '/^\[/{x=($0=="[scc_inventarios]"||$0=="[sccprof]")} !x' "$ini"; true; }
for dsn in scc_inventarios sccprof; do
    printf '[%s]\nDriver=MariaDB LanteVia\nSERVER=localhost\nDATABASE=%s\n\n' "$dsn" "$DB"
done )"
if [ "$nuevo" != "$(cat "$ini" 2>/dev/null)" ]; then
    printf '%s\n' "$nuevo" | $SUDO tee "$ini" >/dev/null
fi

# Mono keeps HKEY_LOCAL_MACHINE in /etc/mono/registry/LocalMachine, one directory per key
# (lowercase) with its values in values.xml. Written only when missing, so a connection saved
# from Configuracion_Conexion stays.
for dsn in scc_inventarios sccprof; do
    dir=/etc/mono/registry/LocalMachine/software/odbc/odbc.ini/$dsn
    [ -f "$dir/values.xml" ] && continue
    $SUDO mkdir -p "$dir"
    printf '<values>\n<value name="UID"\ntype="string">%s</value>\n<value name="PWD"\ntype="string">%s</value>\n<value name="SERVER"\ntype="string">localhost</value>\n<value name="DATABASE"\ntype="string">%s</value>\n</values>\n' \
        "$DB_USER" "$DB_PASS" "$DB" | $SUDO tee "$dir/values.xml" >/dev/null
done

# PDF printer as the default one.
if ! LC_ALL=C lpstat -r 2>/dev/null | grep -q "scheduler is running"; then
    $SUDO service cups start >/dev/null 2>&1 || $SUDO cupsd
    for _ in $(seq 30); do LC_ALL=C lpstat -r 2>/dev/null | grep -q "scheduler is running" && break; sleep 1; done
    LC_ALL=C lpstat -r 2>/dev/null | grep -q "scheduler is running" || falla "CUPS no responde"
fi
if ! lpstat -p PDF >/dev/null 2>&1; then
    # lpadmin warns that printer drivers are deprecated; only a failure is shown.
    salida="$($SUDO lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E 2>&1)" || falla "lpadmin: $salida"
fi
LC_ALL=C lpstat -d 2>/dev/null | grep -q ": PDF$" || $SUDO lpadmin -d PDF

[ "${1:-}" = "--setup" ] && exit 0

exe="$here/bin/Debug/net48/LanteVia.exe"
[ -f "$exe" ] || dotnet build "$here/LanteVia.vbproj" -v q -nologo >/dev/null || falla "no se pudo compilar"
export MONO_IOMAP=all LANG=es_AR.UTF-8
if [ -z "${DISPLAY:-}" ]; then
    exec xvfb-run -a mono "$exe"
fi
exec mono "$exe"
