#!/usr/bin/env bash
# Starts the server on this machine: builds what is needed, starts MariaDB and loads the schema and
# seed data (deploy/db.sh import), lays out the run folder deploy/bin (built assemblies beside its
# settings files), then starts the service manager (Monitor.exe) and every component that the
# database enables for this server through the monitor's own component start,
#   SolneZa-MonitorService.exe -504761877=<ModuleId> -504761858=<ComponentId>
# (the two switches are read under hidden names; these are their stand-in texts), and the web host
# (SolneZa-WebHost.exe) for each of the two sites that nothing answers on. Logs and pid files go
# to .run/.
#
#   ./run.sh          start
#   ./run.sh stop     stop the components, the sites, the service manager and MariaDB
#
# Settings (environment): SOLNEZA_PORT (control panel port, 8080), SOLNEZA_DB_PORT (3306: the port
# the settings files name).
set -euo pipefail
ROOT=$(cd "$(dirname "$0")" && pwd)
cd "$ROOT"
BIN=$ROOT/deploy/bin
RUN=$ROOT/.run
PIDS=$RUN/pids
export SOLNEZA_DB_PORT=${SOLNEZA_DB_PORT:-3306}
export SOLNEZA_PORT=${SOLNEZA_PORT:-8080}
export MONO_IOMAP=all

stop_all() {
    # Ctrl-C first: a component's start stops its component on it (Monitor.StartComponent).
    for f in "$PIDS"/*.pid; do
        [ -f "$f" ] && kill -INT "$(cat "$f")" 2>/dev/null || true
    done
    for f in "$PIDS"/*.pid; do
        [ -f "$f" ] || continue
        pid=$(cat "$f")
        for _ in 1 2 3 4 5 6 7 8 9 10; do kill -0 "$pid" 2>/dev/null || break; sleep 0.5; done
        kill "$pid" 2>/dev/null || true
        echo "Stopped $(basename "$f" .pid) ($pid)."
        rm -f "$f"
    done
    for f in "$BIN"/*.lock "$BIN"/Processes/*.pid; do
        [ -f "$f" ] || continue
        kill "$(cat "$f")" 2>/dev/null || true
        rm -f "$f"
    done
}

if [ "${1:-}" = stop ]; then
    stop_all
    deploy/db.sh stop
    exit 0
fi

# Build (incremental: dotnet builds only what changed).
PROJECTS=(236_part/src/App.vbproj 236_part/src/WebHost/WebHost.vbproj 236_part/src/ServiceMan/ServiceMan.vbproj
          201_SolneZaDatabaseProvidersMySql/src/SolneZaDatabaseProvidersMySql.vbproj
          213_SolneZaFtpServer/src/SolneZaFtpServer.vbproj 228_SolneZaTaskScheduler/src/SolneZaTaskScheduler.vbproj
          229_SolneZaTaskSchedulerAutomation/src/SolneZaTaskSchedulerAutomation.vbproj
          214_SolneZaGameHostingAutomation/src/SolneZaGameHostingAutomation.vbproj
          220_SolneZaMonitorStandardWebService/src/SolneZaMonitorStandardWebService.vbproj
          219_SolneZaMonitorGameHostingWebServ/src/SolneZaMonitorGameHostingWebServ.vbproj
          210_MonitorWebBase/src/MonitorWebBase.vbproj 148_ASP/src/App.vbproj 001_ASP/src/App.vbproj 021_ASP/src/App.csproj 237_My/src/App.vbproj
          238_part/src/ProxyHost.csproj)
for p in "${PROJECTS[@]}"; do
    [ -f "$p" ] || continue
    if ! dotnet build "$p" -nologo -v:q -clp:ErrorsOnly >"$RUN.build.log" 2>&1; then
        case $p in 236_part/*) cat "$RUN.build.log" >&2; exit 1 ;; esac
        echo "run.sh: $p does not build yet; left out." >&2
    fi
done
rm -f "$RUN.build.log"

deploy/db.sh import

# Run folder: the monitor and the service manager with everything they load by name.
mkdir -p "$PIDS" "$RUN/logs" "$BIN/Processes"
for p in 201_SolneZaDatabaseProvidersMySql/src 213_SolneZaFtpServer/src 228_SolneZaTaskScheduler/src 214_SolneZaGameHostingAutomation/src \
         229_SolneZaTaskSchedulerAutomation/src \
         236_part/src/WebHost 236_part/src/ServiceMan 236_part/src 237_My/src; do
    [ -d "$p/bin/Debug" ] || continue
    cp -u "$p"/bin/Debug/*.dll "$p"/bin/Debug/*.exe "$BIN"/ 2>/dev/null || true
done
# The service console's remoting settings (its client channel to the service manager).
cp -u 237_My/src/bin/Debug/SolneZaServiceBrowser.exe.config "$BIN"/ 2>/dev/null || true
# The service manager opens its settings and the launcher's as those of these two programs.
[ -f "$BIN/ServiceLauncher.exe" ] || : >"$BIN/ServiceLauncher.exe"
# The monitor opens its own settings under a hidden file name; this is its stand-in text.
ln -sf SolneZa-MonitorService.exe "$BIN/-504762157"
# Game files: the seeded game launches the game-server stand-in (stubs/GameServer) from
# <GameFilesPath>/files; server 1's game-hosting setting GameFilesPath points at .run/games.
dotnet build stubs/GameServer/GameServer.csproj -nologo -v:q -clp:ErrorsOnly >/dev/null
mkdir -p "$RUN/games/files"
cp -u stubs/GameServer/bin/Debug/GameServer.exe stubs/GameServer/server.sh "$RUN/games/files/"
chmod +x "$RUN/games/files/server.sh"
mariadb --no-defaults --socket="$RUN/mysql/mysqld.sock" -u root solneza -e "UPDATE TCAServer SET app_data = '<?xml version=\"1.0\" encoding=\"utf-16\" standalone=\"yes\"?><Context><Value ColumnName=\"GameHosting\" value=\"&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot; standalone=&quot;yes&quot;?&gt;&lt;Context&gt;&lt;Value ColumnName=&quot;GameFilesPath&quot; value=&quot;$RUN/games&quot; typeAssemblyName=&quot;System.String, mscorlib&quot; /&gt;&lt;/Context&gt;\" typeAssemblyName=\"System.String, mscorlib\" /></Context>' WHERE ServerId = 1 AND (app_data IS NULL OR app_data = '')"
# The control panel's site (deploy/web), when the page assembly builds, and the monitor's
# (deploy/monitor; the setting 159442375 names ../monitor): its web services and upload page.
if [ -f 001_ASP/src/bin/Debug/App_Web_SolneZa.dll ]; then python3 deploy/site.py; fi
python3 deploy/site.py deploy/monitor

stop_all
export SOLNEZA_MONO_PATH=$BIN/SolneZa-WebHost.exe
export SOLNEZA_USER=${SOLNEZA_USER:-$(id -un)}
cd "$BIN"
start() { # name, program, arguments...
    local name=$1; shift
    # Background jobs of a script ignore Ctrl-C; the components are stopped with it, so restore it.
    nohup setsid env --default-signal=INT mono "$@" >"$RUN/logs/$name.out" 2>&1 </dev/null &
    echo $! >"$PIDS/$name.pid"
}
start ServiceManager Monitor.exe
DB="mariadb --no-defaults --socket=$RUN/mysql/mysqld.sock -u root solneza -N -B"
$DB -e "SELECT ModuleId, ComponentId FROM MonitorComponentEnabled WHERE ServerId = 1 ORDER BY ModuleId, ComponentId" |
while read -r module component; do
    start "component-${module//[^A-Za-z0-9]/}-$component" SolneZa-MonitorService.exe "-504761877=$module" "-504761858=$component"
    sleep 2
done
# The sites: the monitor's own start of them ends in hidden code, so each one that nothing answers
# on is started as WebHostServiceBase.StartWebServerLinux starts it on Mono, the control panel
# (../web) on SOLNEZA_PORT and the monitor's site (../monitor) on the port of this server's row.
answers() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }
site() { # folder under deploy, port
    answers "$2" ||
        start "site-$1" SolneZa-WebHost.exe "$2" "../$1" "-app-dir=$BIN" "-lockfile=$BIN/site-$1.lock"
}
MONITOR_PORT=$($DB -e "SELECT StandardPort FROM TCAServer WHERE ServerId = 1")
site web "$SOLNEZA_PORT"
site monitor "$MONITOR_PORT"

sleep 15
echo
for f in "$PIDS"/*.pid; do
    name=$(basename "$f" .pid)
    if kill -0 "$(cat "$f")" 2>/dev/null; then state=running; else state=ended; fi
    echo "$name: $state (output: .run/logs/$name.out)"
done
echo
echo "Control panel: http://localhost:$SOLNEZA_PORT/"
if ! answers "$SOLNEZA_PORT"; then
    echo "  (not answering; see .run/logs)"
fi
echo "Login: admin / Admin123!"
echo "The monitor's web services: http://localhost:$MONITOR_PORT/Monitor/{Standard,GameHosting}/*.asmx"
echo "Logs: .run/logs. Stop with: ./run.sh stop"
