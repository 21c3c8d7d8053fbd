#!/bin/bash
# Builds and starts the example: the stand-in Project Server on localhost:8680 (unless one is
# already running), then the example host with the add-in and the sample project.
set -e
cd "$(dirname "$0")/../.."
dotnet build stubs/ProjectServer/ProjectServer.csproj
dotnet build 001_MsProjectTool2007Addin/example/Example.vbproj
up() { (echo > /dev/tcp/localhost/8680) 2>/dev/null; }
if ! up; then
  (cd stubs/ProjectServer/bin/Debug/net48 && nohup mono ProjectServer.exe --port 8680 > /tmp/ProjectServer.log 2>&1 &)
  for i in $(seq 50); do up && break; sleep 0.2; done
fi
MONO_IOMAP=all exec mono 001_MsProjectTool2007Addin/example/bin/Debug/net48/Example.exe "$@"
