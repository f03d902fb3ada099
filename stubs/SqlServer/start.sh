#!/usr/bin/env bash
# Starts the SQL Server stand-in: a private MariaDB on a fresh data folder, the TDS listener on
# 127.0.0.1:1433, then loads src/Database/*.sql (name order) through the stand-in.
#   start.sh          start (leaves both running, exits 0)
#   start.sh stop     stop both
# Settings (environment): IBIZ_MARIADB_DIR (default /tmp/ibiz-mariadb), IBIZ_SQL_PORT (1433),
# IBIZ_SQL_LOG (/tmp/ibiz-sqlserver.log), IBIZ_LOAD_STRICT=1 to fail when a script has errors.
set -u
here="$(cd "$(dirname "$0")" && pwd)"
repo="$(cd "$here/../.." && pwd)"
dir="${IBIZ_MARIADB_DIR:-/tmp/ibiz-mariadb}"
port="${IBIZ_SQL_PORT:-1433}"
export IBIZ_MARIADB_SOCKET="$dir/mysqld.sock"
export IBIZ_SQL_PORT="$port"
export IBIZ_SQL_LOG="${IBIZ_SQL_LOG:-/tmp/ibiz-sqlserver.log}"
bin="$here/bin/stand-in"
export DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1

stop() {
    for f in "$dir/standin.pid" "$dir/mariadbd.pid"; do
        if [ -f "$f" ]; then
            pid="$(cat "$f")"
            kill "$pid" 2>/dev/null
            for _ in $(seq 1 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.2; done
            rm -f "$f"
        fi
    done
}

if [ "${1:-}" = "stop" ]; then
    stop
    echo "SQL Server stand-in stopped"
    exit 0
fi

stop
if (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; then
    echo "port $port is already in use (another stand-in?); stop it or set IBIZ_SQL_PORT" >&2; exit 1
fi

# Build the stand-in when it is missing or older than its sources.
if [ ! -f "$bin/SqlServer.dll" ] || [ -n "$(find "$here" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$bin/SqlServer.dll")" ]; then
    dotnet build "$here/SqlServer.vbproj" -c Release -o "$bin" -v q -nologo >"$dir.build.log" 2>&1 || {
        cat "$dir.build.log"; echo "stand-in build failed" >&2; exit 1; }
fi

# A fresh MariaDB data folder, run as the current user (root runs it as root).
rm -rf "$dir"
: >"$IBIZ_SQL_LOG"
mkdir -p "$dir/data"
user="$(id -un)"
mariadb-install-db --no-defaults --datadir="$dir/data" --user="$user" --auth-root-authentication-method=normal \
    --skip-test-db >"$dir/install.log" 2>&1 || { cat "$dir/install.log"; echo "mariadb-install-db failed" >&2; exit 1; }
/usr/sbin/mariadbd --no-defaults --datadir="$dir/data" --socket="$IBIZ_MARIADB_SOCKET" --skip-networking \
    --pid-file="$dir/mariadbd.pid" --log-error="$dir/mariadbd.err" --user="$user" \
    --lower-case-table-names=1 --character-set-server=utf8mb3 --collation-server=utf8mb3_general_ci \
    --sql-mode=NO_BACKSLASH_ESCAPES,IGNORE_SPACE,NO_ENGINE_SUBSTITUTION --innodb-strict-mode=0 \
    --log-bin-trust-function-creators=1 --skip-log-bin --innodb-flush-log-at-trx-commit=0 \
    --innodb-buffer-pool-size=256M --max-connections=500 --max-allowed-packet=256M --event-scheduler=OFF \
    >/dev/null 2>&1 &
for _ in $(seq 1 100); do [ -S "$IBIZ_MARIADB_SOCKET" ] && break; sleep 0.2; done
[ -S "$IBIZ_MARIADB_SOCKET" ] || { cat "$dir/mariadbd.err"; echo "mariadbd did not start" >&2; exit 1; }

nohup dotnet "$bin/SqlServer.dll" >"$dir/standin.out" 2>&1 &
echo $! >"$dir/standin.pid"
for _ in $(seq 1 150); do
    (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null && break
    sleep 0.2
done
if ! kill -0 "$(cat "$dir/standin.pid")" 2>/dev/null || ! (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; then
    cat "$dir/standin.out"; echo "stand-in did not listen on $port (is another one running there?)" >&2; exit 1
fi

shopt -s nullglob
scripts=("$repo"/src/Database/*.sql)
if [ ${#scripts[@]} -gt 0 ]; then
    IFS=$'\n' sorted=($(printf '%s\n' "${scripts[@]}" | LC_ALL=C sort)); unset IFS
    if ! dotnet "$bin/SqlServer.dll" --load "${sorted[@]}"; then
        echo "src/Database scripts had errors (details above and in $IBIZ_SQL_LOG)" >&2
        [ "${IBIZ_LOAD_STRICT:-0}" = "1" ] && exit 1
    fi
fi
echo "SQL Server stand-in listening on 127.0.0.1:$port (MariaDB in $dir, log $IBIZ_SQL_LOG)"
exit 0
