#!/bin/bash
# Starts a private MariaDB server for the control panel: its own data folder under .run/mysql,
# loopback only, then creates the database and the user that the connection strings in
# deploy/web/web.config and deploy/bin/SolneZa-MonitorService.exe.config name. Safe to run again.
#
#   deploy/db.sh          start (or find running) and create database and user
#   deploy/db.sh import   the same, then load deploy/Database/Emulator.sql if the database has no tables
#   deploy/db.sh stop     stop the server
#
# Settings (environment): SOLNEZA_DB_PORT (3306; the next free port when 3306 is taken and this is
# not set), SOLNEZA_DB_NAME, SOLNEZA_DB_USER, SOLNEZA_DB_PASSWORD (all "solneza"), SOLNEZA_DB_DIR.
set -e

ROOT=$(cd "$(dirname "$0")/.." && pwd)
DIR=${SOLNEZA_DB_DIR:-$ROOT/.run/mysql}
NAME=${SOLNEZA_DB_NAME:-solneza}
USER_NAME=${SOLNEZA_DB_USER:-solneza}
PASSWORD=${SOLNEZA_DB_PASSWORD:-solneza}
SOCKET=$DIR/mysqld.sock
PIDFILE=$DIR/mysqld.pid
SQL=$ROOT/deploy/Database/Emulator.sql
RUNAS=$(id -un)

for b in mariadbd mysqld; do
    [ -x "/usr/sbin/$b" ] && SERVER=/usr/sbin/$b && break
    command -v "$b" >/dev/null 2>&1 && SERVER=$(command -v "$b") && break
done
[ -n "$SERVER" ] || { echo "db.sh: mariadbd not found (apt-get install mariadb-server)" >&2; exit 1; }

admin() { mariadb --no-defaults --socket="$SOCKET" -u root "$@"; }
running() { mariadb-admin --no-defaults --socket="$SOCKET" -u root ping >/dev/null 2>&1; }
port_taken() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

if [ "$1" = stop ]; then
    if running; then
        mariadb-admin --no-defaults --socket="$SOCKET" -u root shutdown
        echo "MariaDB stopped."
    else
        echo "MariaDB is not running."
    fi
    exit 0
fi

mkdir -p "$DIR"

if [ ! -d "$DIR/data/mysql" ]; then
    mariadb-install-db --no-defaults --datadir="$DIR/data" --user="$RUNAS" \
        --auth-root-authentication-method=socket --auth-root-socket-user="$RUNAS" \
        --skip-test-db --lower-case-table-names=1 >"$DIR/install.log" 2>&1 \
        || { cat "$DIR/install.log" >&2; exit 1; }
fi

if running; then
    PORT=$(cat "$DIR/port")
else
    PORT=${SOLNEZA_DB_PORT:-3306}
    if [ -z "$SOLNEZA_DB_PORT" ]; then
        while port_taken "$PORT"; do PORT=$((PORT + 1)); done
    elif port_taken "$PORT"; then
        echo "db.sh: port $PORT is taken" >&2; exit 1
    fi
    echo "$PORT" >"$DIR/port"
    nohup "$SERVER" --no-defaults --datadir="$DIR/data" --socket="$SOCKET" --pid-file="$PIDFILE" \
        --port="$PORT" --bind-address=127.0.0.1 --user="$RUNAS" --lower-case-table-names=1 \
        --skip-name-resolve --character-set-server=utf8mb4 --log-error="$DIR/error.log" \
        >/dev/null 2>&1 &
    i=0
    until running; do
        i=$((i + 1))
        [ $i -le 60 ] || { echo "db.sh: MariaDB did not start, see $DIR/error.log" >&2; exit 1; }
        sleep 0.5
    done
fi

admin <<EOF
CREATE DATABASE IF NOT EXISTS \`$NAME\` CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS '$USER_NAME'@'localhost' IDENTIFIED BY '$PASSWORD';
CREATE USER IF NOT EXISTS '$USER_NAME'@'127.0.0.1' IDENTIFIED BY '$PASSWORD';
GRANT ALL PRIVILEGES ON \`$NAME\`.* TO '$USER_NAME'@'localhost', '$USER_NAME'@'127.0.0.1';
EOF

if [ "$1" = import ]; then
    TABLES=$(admin -N -e "SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = '$NAME'")
    if [ "$TABLES" = 0 ]; then
        admin "$NAME" <"$SQL"
        echo "Loaded $SQL into $NAME."
    fi
fi

echo "MariaDB runs on 127.0.0.1:$PORT (socket $SOCKET), database $NAME, user $USER_NAME."
echo "Stop it with: $0 stop"
