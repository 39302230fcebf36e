#!/usr/bin/env bash
# Starts the stand-in SQL Server (stubs/SqlServer) on stubs/db1.sqlite unless one already answers on
# 127.0.0.1:1433, then the program, whose Windows sign-in goes through NTLM with stubs/ntlm_user.
cd "$(dirname "$0")"
up() { (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; }
if ! up; then
  dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll src/db1.sql stubs/db1.sqlite &
  until up || ! kill -0 $! 2>/dev/null; do sleep 0.5; done
fi
NTLM_USER_FILE=$PWD/stubs/ntlm_user MONO_IOMAP=all exec mono src/bin/Debug/net48/part.exe
