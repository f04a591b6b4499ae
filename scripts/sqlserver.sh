# Sourced by test.sh and start.sh: builds and starts the SQL Server stand-in (stubs/SqlServer) on a
# free loopback port over the data folder $1, and sets SQL_PORT. The stand-in stops with the caller.
sqlserver_start() {
    local data="$1" log="$1/sqlserver.log"
    mkdir -p "$data"
    : >"$log"
    dotnet build -v q -nologo stubs/SqlServer -o "$ROOT/stubs/SqlServer/bin/out" >/dev/null || return 1
    dotnet "$ROOT/stubs/SqlServer/bin/out/SqlServer.dll" --port 0 --data "$data" --schema "$ROOT/src/Database" >"$log" 2>&1 &
    SQL_PID=$!
    trap 'kill $SQL_PID 2>/dev/null' EXIT
    for _ in $(seq 1 100); do
        SQL_PORT=$(sed -n 's/^listening 127\.0\.0\.1:\([0-9]*\).*/\1/p' "$log" | head -n 1)
        [ -n "$SQL_PORT" ] && return 0
        kill -0 $SQL_PID 2>/dev/null || break
        sleep 0.2
    done
    echo "SQL Server stand-in did not start:" >&2; cat "$log" >&2; return 1
}
