#!/usr/bin/env bash
# Sourced by the other scripts: installs what is missing, builds, writes the ODBC data source, starts the two
# stand-ins (SQL Server on 127.0.0.1:1433, mobile web service on 127.0.0.1:8095) and sets the environment.
# RUN_DIR (default .run) holds their data, the ODBC files, the event log and the stand-ins' output.
set -e
ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
RUN_DIR=${RUN_DIR:-$ROOT/.run}
mkdir -p "$RUN_DIR"

need=""
for p in mono-complete unixodbc tdsodbc freetds-bin xvfb xauth; do
  dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
done
if [ -n "$need" ]; then
  apt-get update -q && DEBIAN_FRONTEND=noninteractive apt-get install -y -q $need
fi

dotnet build "$ROOT/001_TeldaNex/TeldaNex.Tests" -nologo -v q
dotnet build "$ROOT/002_JalsaTor/JalsaTor.Tests" -nologo -v q
dotnet build "$ROOT/stubs/SqlServer" -nologo -v q
dotnet build "$ROOT/stubs/MobileWebService" -nologo -v q

# The ODBC data source MoveManSQL, with the FreeTDS driver, pointing at the SQL Server stand-in.
mkdir -p "$RUN_DIR/odbc"
driver=$(dpkg -L tdsodbc | grep '/libtdsodbc\.so$' | head -n 1)
printf '[FreeTDS]\nDriver=%s\n' "$driver" > "$RUN_DIR/odbc/odbcinst.ini"
printf '[MoveManSQL]\nDriver=FreeTDS\nServer=127.0.0.1\nPort=1433\nDatabase=MoveManSQL\nTDS_Version=7.4\nUID=sa\nPWD=MoveMan\n' > "$RUN_DIR/odbc/odbc.ini"
export ODBCSYSINI="$RUN_DIR/odbc"

export MONO_IOMAP=all
export MONO_EVENTLOG_TYPE="local:$RUN_DIR/eventlog"
export SQL_DATA="$RUN_DIR/sql-data" WS_DATA="$RUN_DIR/ws-data"

listening() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }
start_stub() { # name port data
  if ! listening "$2"; then
    nohup dotnet run --no-build --project "$ROOT/stubs/$1" -- --port "$2" --data "$3" > "$RUN_DIR/$1.out" 2>&1 &
    echo $! > "$RUN_DIR/$1.pid"
    for _ in $(seq 1 60); do listening "$2" && break; sleep 0.5; done
    listening "$2" || { cat "$RUN_DIR/$1.out"; echo "$1 stand-in did not start" >&2; exit 1; }
  fi
}
stop_stub() { [ -f "$RUN_DIR/$1.pid" ] && kill "$(cat "$RUN_DIR/$1.pid")" 2>/dev/null; rm -f "$RUN_DIR/$1.pid"; sleep 1; }
start_stub SqlServer 1433 "$SQL_DATA"
start_stub MobileWebService 8095 "$WS_DATA"

if [ -z "$DISPLAY" ]; then
  export DISPLAY=:77
  if ! kill -0 "$(tr -d ' ' < /tmp/.X77-lock 2>/dev/null)" 2>/dev/null; then
    rm -f /tmp/.X77-lock /tmp/.X11-unix/X77
    Xvfb :77 -screen 0 1024x768x24 >/dev/null 2>&1 &
    sleep 1
  fi
fi
