#!/bin/sh
# Starts ServiceAdmin on this machine: builds SA.exe, makes fresh databases from the schema
# files in src/Data (in run/data, once), points the program's registry settings at them and
# runs it under Mono, under Xvfb when there is no display.
set -e
top=$(cd "$(dirname "$0")" && pwd)
dotnet build "$top/src" -nologo -v q
data="$top/run/data"
mkdir -p "$data" "$top/run/root"
[ -f "$data/SA.mdb" ] || sqlite3 "$data/SA.mdb" < "$top/src/Data/SA.sql"
[ -f "$data/Reminder.mdb" ] || sqlite3 "$data/Reminder.mdb" < "$top/src/Data/Reminder.sql"
SA_DATA="$data/" SA_ROOT="$top/run/root/" csharp -e '
var k = @"HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin";
var d = System.Environment.GetEnvironmentVariable("SA_DATA");
Microsoft.Win32.Registry.SetValue(k, "DataPath", d);
Microsoft.Win32.Registry.SetValue(k, "DBName", "SA.mdb");
Microsoft.Win32.Registry.SetValue(k, "DataPathR", d);
Microsoft.Win32.Registry.SetValue(k, "DBNameR", "Reminder.mdb");
Microsoft.Win32.Registry.SetValue(k, "RootFolder", System.Environment.GetEnvironmentVariable("SA_ROOT"));'
cd "$top/src/bin/Debug/net48"
export MONO_IOMAP=all LANG=en_GB.UTF-8
if [ -n "$DISPLAY" ]; then exec mono SA.exe; else exec xvfb-run -a mono SA.exe; fi
