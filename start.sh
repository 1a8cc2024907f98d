#!/bin/bash
# The start: starts the stand-in server on this machine (unless one is listening already) and the example host
# under Xvfb. Usage: bash start.sh list | create <add-in> <file> | edit <file> | send <file> <image>
# The server's port, data folder and credentials come from PORT, DATA, SERVER_USER and SERVER_PASSWORD.
cd "$(dirname "$0")" || exit 2
export MONO_IOMAP=all
PORT=${PORT:-8085}
DATA=${DATA:-/tmp/melvania-server}
[ -f examples/OutputHost/bin/Debug/net48/OutputHost.exe ] || dotnet build MELVANIA.slnx -nologo -v q || exit 1
if ! (echo > /dev/tcp/127.0.0.1/$PORT) 2>/dev/null; then
  mkdir -p "$DATA"
  mono stubs/Server/bin/Debug/net48/MELVANIA.StandInServer.exe --port "$PORT" --data "$DATA" \
    --user "${SERVER_USER:-user}" --password "${SERVER_PASSWORD:-password}" > "$DATA/server.log" 2>&1 &
  sleep 1
fi
xvfb-run -a mono examples/OutputHost/bin/Debug/net48/OutputHost.exe --shared-services "http://127.0.0.1:$PORT/SharedServices.asmx" "$@"
