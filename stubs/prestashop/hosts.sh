#!/bin/bash
# Starts and stops, for a test run of 001 (ObnoVo) on this machine, every outside host the programs
# need, all on loopback, with Debian's packages (mariadb-server python3-pyftpdlib python3-aiosmtpd
# php-cli php-mysql php-gd openssh-server) and the repository's stand-ins when they are built:
#   MariaDB (the shop's PrestaShop database) 127.0.0.1:3306, db prestashop, user shop/shop, prefix ps_
#   FTP  127.0.0.1:2121 user shop/shop, rooted at the shop docroot $HOSTS_DIR/www, writable
#   SFTP 127.0.0.2:22 user shop/shop (system user), internal-sftp chrooted at the docroot
#   the shop's web server http://127.0.0.1:8080 over the docroot (php -S, runs the uploaded scripts)
#   SMTP 127.0.0.1:2525, each message kept as a file in $HOSTS_DIR/mail
#   SQL Server stand-in 127.0.0.1,14330 (stubs/sqlserver), data in $HOSTS_DIR/sql
#   web stand-in / proxy 127.0.0.1:8899 (stubs/web), keeps requests in $HOSTS_DIR/web
#   PostgreSQL 127.0.0.1:5432 (Debian's postgresql, run as the user postgres), data in $HOSTS_DIR/pg,
#     user and database foxpro loaded with stubs/foxpro/seed.sql: the Visual FoxPro ODBC driver's stand-in
# Usage (as root): hosts.sh start|stop|status|config
#   config writes, for group 0, the Mono registry values under $HOME/.mono/registry and runs
#   config.sql (the EWPrestaShop rows pointing the group at these hosts) in the SQL stand-in's data;
#   for group 1 (Eurowin) the registry values and its terminal folder $HOSTS_DIR/terminal (config.ini);
#   and links a folder's second spelling where the program names it in two (link_spellings).
# State lives in $HOSTS_DIR (default /tmp/obnovo-hosts); remove it for a fresh start.
# A host that cannot start is reported and skipped; the exit code counts them. MariaDB (3306) and
# SFTP (127.0.0.2:22) have fixed addresses: one already listening there is reused as the shared one,
# so a system mariadb or ssh service started by apt must be stopped first.

HOSTS_DIR=${HOSTS_DIR:-/tmp/obnovo-hosts}
HERE=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
ROOT=$(cd "$HERE/../.." && pwd)
PY=/usr/bin/python3
RUN=$HOSTS_DIR/run
LOG=$HOSTS_DIR/log
MYDATA=$HOSTS_DIR/mysql
MYSOCK=$MYDATA/mysqld.sock
SQLDLL=$ROOT/stubs/sqlserver/bin/Release/net10.0/SqlServerStandIn.dll
WEBDLL=$ROOT/stubs/web/bin/Release/net10.0/WebStandIn.dll
PGBIN=$(ls -d /usr/lib/postgresql/*/bin 2>/dev/null | sort -V | tail -1)
PGDIR=$HOSTS_DIR/pg
# sshd chroots only into a directory whose every path component is root-owned and not writable by
# group or others, which /tmp is not. The docroot therefore lives there and $HOSTS_DIR/www links to it.
WWWREAL=/var/lib/obnovo-hosts$(realpath -m "$HOSTS_DIR")/www
# Scripts the program uploads to the docroot's top level. The chroot top level must stay root's, so
# the SFTP user cannot create files there: these exist beforehand, owned by the shop user.
TOPFILES="searchcronobnovo.php conexionremotamysql.php eu_adminer.php categoryfix.php"
failed=0

say() { echo "hosts.sh: $*"; }

listening() { # host port
    (exec 3<>"/dev/tcp/$1/$2") 2>/dev/null
}

wait_port() { # name host port pidfile
    local i
    for i in $(seq 1 300); do
        listening "$2" "$3" && { say "$1 listening on $2:$3"; return 0; }
        if [ -n "$4" ] && [ -f "$4" ] && ! kill -0 "$(cat "$4")" 2>/dev/null; then break; fi
        sleep 0.2
    done
    say "$1 did not start (see $LOG/$1.log)"
    failed=$((failed + 1))
    return 1
}

start_bg() { # name command...; runs it in the background with umask 002, pid in $RUN/name.pid
    local name=$1; shift
    ( umask 002; exec setsid "$@" >"$LOG/$name.log" 2>&1 </dev/null ) &
    echo $! >"$RUN/$name.pid"
}

ours_running() { # name
    [ -f "$RUN/$1.pid" ] && kill -0 "$(cat "$RUN/$1.pid")" 2>/dev/null
}

stop_one() { # name
    local f=$RUN/$1.pid pid i
    [ -f "$f" ] || return 0
    pid=$(cat "$f")
    if kill -0 "$pid" 2>/dev/null; then
        kill "$pid"
        for i in $(seq 1 100); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
        kill -0 "$pid" 2>/dev/null && kill -9 "$pid"
        say "$1 stopped"
    fi
    rm -f "$f"
}

prepare() {
    mkdir -p "$HOSTS_DIR" "$RUN" "$LOG" "$HOSTS_DIR/mail" "$HOSTS_DIR/web" "$HOSTS_DIR/sql" \
        "$HOSTS_DIR/home" "$HOSTS_DIR/drive" "$HOSTS_DIR/temp"
    chmod 755 "$HOSTS_DIR"
    id shop >/dev/null 2>&1 || useradd -M -d / -s /usr/sbin/nologin shop
    echo shop:shop | chpasswd
    if [ ! -L "$HOSTS_DIR/www" ] || [ ! -d "$WWWREAL" ]; then
        rm -rf "$WWWREAL" "$HOSTS_DIR/www"
        mkdir -p "$WWWREAL"
        cp -a "$HERE/docroot/." "$WWWREAL/"
        mkdir -p "$WWWREAL/techdata" && cp "$ROOT"/stubs/techdata/*.txt "$ROOT"/stubs/techdata/*.zip "$WWWREAL/techdata/"
        ( cd "$WWWREAL" && touch $TOPFILES )
        chown -R shop:shop "$WWWREAL"
        find "$WWWREAL" -type d -exec chmod 2775 {} +
        find "$WWWREAL" -type f -exec chmod 664 {} +
        ln -s "$WWWREAL" "$HOSTS_DIR/www"
        say "docroot copied to $WWWREAL ($HOSTS_DIR/www)"
    fi
    chown root:root "$WWWREAL"
    chmod 755 "$WWWREAL"
    local d=$WWWREAL
    while [ "$d" != /var/lib ]; do d=$(dirname "$d"); chown root:root "$d"; chmod go-w "$d"; done
}

start_mariadb() {
    if ours_running mariadb; then say "mariadb already running"; return; fi
    if listening 127.0.0.1 3306; then
        say "something already listens on 127.0.0.1:3306: reusing it (the shared one)"
        mariadb --no-defaults -h127.0.0.1 -P3306 -ushop -pshop prestashop -e 'select 1' >/dev/null 2>&1 \
            || { say "but the shop database (shop/shop, prestashop) is not there"; failed=$((failed + 1)); }
        return
    fi
    local fresh=0
    if [ ! -d "$MYDATA/mysql" ]; then
        rm -rf "$MYDATA"
        mkdir -p "$MYDATA"
        chown mysql:mysql "$MYDATA"
        mariadb-install-db --no-defaults --user=mysql --datadir="$MYDATA" --skip-test-db \
            --auth-root-authentication-method=socket >"$LOG/mariadb-install.log" 2>&1 \
            || { say "mariadb-install-db failed (see $LOG/mariadb-install.log)"; failed=$((failed + 1)); return; }
        fresh=1
    fi
    start_bg mariadb mariadbd --no-defaults --user=mysql --datadir="$MYDATA" --socket="$MYSOCK" \
        --pid-file="$MYDATA/mariadbd.pid" --bind-address=127.0.0.1 --port=3306 --skip-name-resolve \
        --sql-mode=NO_ENGINE_SUBSTITUTION --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci
    wait_port mariadb 127.0.0.1 3306 "$RUN/mariadb.pid" || return
    if [ $fresh = 1 ]; then
        mariadb --no-defaults -S "$MYSOCK" -uroot <<'SQL' >>"$LOG/mariadb-install.log" 2>&1
CREATE DATABASE prestashop CHARACTER SET utf8mb4;
CREATE USER 'shop'@'localhost' IDENTIFIED VIA mysql_native_password USING PASSWORD('shop');
CREATE USER 'shop'@'127.0.0.1' IDENTIFIED VIA mysql_native_password USING PASSWORD('shop');
GRANT ALL PRIVILEGES ON prestashop.* TO 'shop'@'localhost' WITH GRANT OPTION;
GRANT ALL PRIVILEGES ON prestashop.* TO 'shop'@'127.0.0.1' WITH GRANT OPTION;
GRANT CREATE USER ON *.* TO 'shop'@'localhost';
GRANT CREATE USER ON *.* TO 'shop'@'127.0.0.1';
SQL
        if mariadb --no-defaults -S "$MYSOCK" -uroot prestashop <"$HERE/schema.sql" >>"$LOG/mariadb-install.log" 2>&1; then
            say "shop database created and loaded (schema.sql)"
        else
            say "loading schema.sql failed (see $LOG/mariadb-install.log)"; failed=$((failed + 1))
        fi
    fi
}

start_ftp() {
    if ours_running ftp; then say "ftp already running"; return; fi
    if listening 127.0.0.1 2121; then say "127.0.0.1:2121 is taken: ftp skipped"; failed=$((failed + 1)); return; fi
    start_bg ftp $PY -m pyftpdlib -i 127.0.0.1 -p 2121 -u shop -P shop -d "$HOSTS_DIR/www" -w
    wait_port ftp 127.0.0.1 2121 "$RUN/ftp.pid"
}

start_sftp() {
    if ours_running sftp; then say "sftp already running"; return; fi
    if listening 127.0.0.2 22; then
        say "something already listens on 127.0.0.2:22: reusing it (the shared one)"
        if command -v curl >/dev/null && ! curl -s -k --user shop:shop sftp://127.0.0.2/config/settings.inc.php >/dev/null; then
            say "but it does not serve the shop docroot to shop/shop (a system sshd? stop it)"; failed=$((failed + 1))
        fi
        return
    fi
    local c=$HOSTS_DIR/sshd
    mkdir -p "$c" /run/sshd
    [ -f "$c/host_ed25519_key" ] || ssh-keygen -q -t ed25519 -N '' -f "$c/host_ed25519_key"
    cat >"$c/sshd_config" <<EOF
ListenAddress 127.0.0.2:22
HostKey $c/host_ed25519_key
PidFile $RUN/sshd-own.pid
UsePAM no
PasswordAuthentication yes
KbdInteractiveAuthentication no
PermitRootLogin no
AllowUsers shop
Subsystem sftp internal-sftp
Match User shop
    ChrootDirectory $WWWREAL
    ForceCommand internal-sftp -u 0002
    AllowTcpForwarding no
    X11Forwarding no
EOF
    start_bg sftp /usr/sbin/sshd -D -e -f "$c/sshd_config"
    wait_port sftp 127.0.0.2 22 "$RUN/sftp.pid"
}

start_web() {
    if ours_running php; then say "php already running"; return; fi
    if listening 127.0.0.1 8080; then say "127.0.0.1:8080 is taken: shop web server skipped"; failed=$((failed + 1)); return; fi
    start_bg php php -S 127.0.0.1:8080 -t "$HOSTS_DIR/www"
    wait_port php 127.0.0.1 8080 "$RUN/php.pid"
}

start_smtp() {
    if ours_running smtp; then say "smtp already running"; return; fi
    if listening 127.0.0.1 2525; then say "127.0.0.1:2525 is taken: smtp skipped"; failed=$((failed + 1)); return; fi
    start_bg smtp env PYTHONPATH="$HERE" $PY -m aiosmtpd -n -l 127.0.0.1:2525 -c smtp_keep.Keep "$HOSTS_DIR/mail"
    wait_port smtp 127.0.0.1 2525 "$RUN/smtp.pid"
}

start_sqlserver() {
    if ours_running sqlserver; then say "sqlserver already running"; return; fi
    if [ ! -f "$SQLDLL" ]; then say "SQL Server stand-in not built ($SQLDLL): skipped"; failed=$((failed + 1)); return; fi
    start_bg sqlserver dotnet "$SQLDLL" --listen 127.0.0.1,14330 --data "$HOSTS_DIR/sql" --seed "$ROOT/stubs/sqlserver/seed"
    wait_port sqlserver 127.0.0.1 14330 "$RUN/sqlserver.pid"
}

start_webstandin() {
    if ours_running webstandin; then say "web stand-in already running"; return; fi
    if [ ! -f "$WEBDLL" ]; then say "web stand-in not built ($WEBDLL): skipped"; failed=$((failed + 1)); return; fi
    start_bg webstandin dotnet "$WEBDLL" --listen 127.0.0.1:8899 --data "$ROOT/stubs/web/data" --keep "$HOSTS_DIR/web"
    wait_port webstandin 127.0.0.1 8899 "$RUN/webstandin.pid"
}

# PostgreSQL refuses to run as root: initdb and the server run as the user postgres (setpriv execs,
# so the pid kept is the server's). The socket goes in the data folder, the server on loopback only.
start_postgres() {
    if ours_running postgres; then say "postgres already running"; return; fi
    if listening 127.0.0.1 5432; then say "127.0.0.1:5432 is taken: postgres skipped"; failed=$((failed + 1)); return; fi
    if [ ! -x "$PGBIN/postgres" ]; then say "PostgreSQL not installed (postgresql): skipped"; failed=$((failed + 1)); return; fi
    local as_pg="setpriv --reuid=postgres --regid=postgres --init-groups" fresh=0
    if [ ! -f "$PGDIR/PG_VERSION" ]; then
        rm -rf "$PGDIR"
        mkdir -p "$PGDIR"
        chown postgres:postgres "$PGDIR"
        (cd / && $as_pg "$PGBIN/initdb" -D "$PGDIR" -U postgres --auth=trust -E UTF8) >"$LOG/postgres-install.log" 2>&1 \
            || { say "initdb failed (see $LOG/postgres-install.log)"; failed=$((failed + 1)); return; }
        fresh=1
    fi
    start_bg postgres $as_pg "$PGBIN/postgres" -D "$PGDIR" -c listen_addresses=127.0.0.1 -c port=5432 \
        -c unix_socket_directories="$PGDIR"
    wait_port postgres 127.0.0.1 5432 "$RUN/postgres.pid" || return
    if [ $fresh = 1 ]; then
        if "$PGBIN/psql" -h 127.0.0.1 -p 5432 -U postgres -d postgres -v ON_ERROR_STOP=1 -q \
                -c "CREATE ROLE foxpro LOGIN" -c "CREATE DATABASE foxpro OWNER foxpro" >>"$LOG/postgres-install.log" 2>&1 \
            && "$PGBIN/psql" -h 127.0.0.1 -p 5432 -U foxpro -d foxpro -v ON_ERROR_STOP=1 -q \
                -f "$ROOT/stubs/foxpro/seed.sql" >>"$LOG/postgres-install.log" 2>&1; then
            say "foxpro database created and loaded (stubs/foxpro/seed.sql)"
        else
            say "loading stubs/foxpro/seed.sql failed (see $LOG/postgres-install.log)"; failed=$((failed + 1))
        fi
    fi
}

status_one() { # name host port
    if listening "$2" "$3"; then
        if ours_running "$1"; then say "$1 $2:$3 up (pid $(cat "$RUN/$1.pid"))"; else say "$1 $2:$3 up (not started here)"; fi
    else
        say "$1 $2:$3 down"; failed=$((failed + 1))
    fi
}

# Group 0's values in Mono's file registry (HKCU\Software\EW-PrestaShop): every TablaGrupos column
# (Module_CommonFunctions.10.vb Inicio), for groups 2-4 empty so that they read as "" and not as
# Nothing, plus grupoactual and tienda_activa. Group 1 is a Eurowin group on its terminal folder
# (write_terminal), its SQL Server login found through stubs/foxpro, shop 0 on these hosts.
write_registry() {
    local dir=$HOME/.mono/registry/CurrentUser/software/ew-prestashop g col val
    local cols="NombrePrestashop RutaTerminal PasswordSQL SyncFrom SyncTo GrupoEmpresa S50_ServerSQL S50_userSQL S50_pwdSQL S50_userwindows S50_catalog NumeroTiendas TiendaDefecto"
    for g in 0 1 2 3 4 5 6 7 8 9 10; do cols="$cols NombreTienda$g"; done
    mkdir -p "$dir"
    {
        echo "<values>"
        echo "<value name=\"grupoactual\" type=\"int\">0</value>"
        echo "<value name=\"tienda_activa\" type=\"int\">0</value>"
        for g in 0 1 2 3 4; do
            for col in $cols; do
                val=""
                if [ $g = 0 ]; then
                    case $col in
                        NombrePrestashop) val="Tienda de pruebas" ;;
                        SyncFrom) val="s50" ;;
                        SyncTo) val="PrestaShop 1.6" ;;
                        S50_ServerSQL) val="127.0.0.1,14330" ;;
                        S50_userSQL) val="sa" ;;
                        S50_pwdSQL) val="sa" ;;
                        S50_userwindows) val="False" ;;
                        S50_catalog) val="COMUNES" ;;
                        NumeroTiendas) val="1" ;;
                        TiendaDefecto) val="0" ;;
                        NombreTienda0) val="http://127.0.0.1:8080" ;;
                    esac
                fi
                if [ $g = 1 ]; then
                    case $col in
                        NombrePrestashop) val="Eurowin de pruebas" ;;
                        RutaTerminal) val="$HOSTS_DIR/terminal" ;;
                        SyncFrom) val="Eurowin" ;;
                        SyncTo) val="PrestaShop 1.7" ;;
                        S50_userwindows) val="False" ;;
                        NumeroTiendas) val="1" ;;
                        TiendaDefecto) val="0" ;;
                        NombreTienda0) val="http://127.0.0.1:8080" ;;
                    esac
                fi
                if [ -z "$val" ]; then echo "<value name=\"$col$g\" type=\"string\"/>"
                else echo "<value name=\"$col$g\" type=\"string\">$val</value>"; fi
            done
        done
        echo "</values>"
    } >"$dir/values.xml"
    say "registry values for groups 0 and 1 written to $dir/values.xml"
}

# Group 1's terminal folder: Eurowin's config.ini, its common database and its server folder, where
# the program looks up CFGCLISRV.DBF through the Visual FoxPro driver (stubs/foxpro).
write_terminal() {
    mkdir -p "$HOSTS_DIR/terminal"
    printf '[COMUNES]\r\nEWCOMUNES\r\n[SERVIDOR]\r\n%s\r\n' "$HOSTS_DIR/terminal" >"$HOSTS_DIR/terminal/config.ini"
    say "terminal folder of group 1 written to $HOSTS_DIR/terminal"
}

# Windows' file system ignores case, this one doesn't: where the program names one folder in two
# spellings, the second is a link to the first. Icecat's pictures go to UCase(Servidor & "\imagenes\..")
# (Form1.8.vb), which for an s50 group (Servidor "") is /IMAGENES at this machine's root (MONO_IOMAP
# only turns the backslashes), beside the /imagenes the program makes; Crear Estructuras writes
# %homedrive%\Obnovo\crearestructuras.control, beside the program's folder %homedrive%\obnovo.
link_spellings() {
    local drive=${homedrive:-$HOSTS_DIR/drive}
    mkdir -p "$drive"
    [ -e /IMAGENES ] || ln -sfn imagenes /IMAGENES
    [ -e "$drive/Obnovo" ] || ln -sfn obnovo "$drive/Obnovo"
    say "links /IMAGENES -> /imagenes and $drive/Obnovo -> obnovo"
}

config_sql() {
    if [ ! -f "$SQLDLL" ]; then
        say "SQL Server stand-in not built ($SQLDLL): EWPrestaShop rows (config.sql) not written"
        failed=$((failed + 1)); return
    fi
    local was=0
    if ours_running sqlserver; then was=1; stop_one sqlserver; fi
    mkdir -p "$HOSTS_DIR/sql" "$LOG"
    if dotnet "$SQLDLL" --data "$HOSTS_DIR/sql" --exec "$HERE/config.sql" >"$LOG/config-sql.log" 2>&1; then
        say "EWPrestaShop rows written (config.sql)"
    else
        say "config.sql failed (see $LOG/config-sql.log)"; failed=$((failed + 1))
    fi
    [ $was = 1 ] && { mkdir -p "$RUN"; start_sqlserver; }
}

case "${1:-}" in
    start)
        [ "$(id -u)" = 0 ] || { say "run me as root"; exit 1; }
        prepare
        start_mariadb
        start_ftp
        start_sftp
        start_web
        start_smtp
        start_sqlserver
        start_webstandin
        start_postgres
        ;;
    stop)
        # SIGINT is PostgreSQL's fast shutdown (SIGTERM waits for its clients to leave).
        ours_running postgres && kill -INT "$(cat "$RUN/postgres.pid")"
        for n in postgres webstandin sqlserver smtp php sftp ftp mariadb; do stop_one "$n"; done
        ;;
    status)
        status_one mariadb 127.0.0.1 3306
        status_one ftp 127.0.0.1 2121
        status_one sftp 127.0.0.2 22
        status_one php 127.0.0.1 8080
        status_one smtp 127.0.0.1 2525
        status_one sqlserver 127.0.0.1 14330
        status_one webstandin 127.0.0.1 8899
        status_one postgres 127.0.0.1 5432
        ;;
    config)
        write_registry
        link_spellings
        write_terminal
        config_sql
        ;;
    *)
        echo "usage: HOSTS_DIR=/tmp/obnovo-hosts $0 start|stop|status|config" >&2
        exit 2
        ;;
esac
exit $failed
