#!/bin/bash
# Starts the program here: MariaDB on 127.0.0.1 (loaded from db/), the connection settings pointed at it,
# the program under Mono (under Xvfb where there is no display).
set -e
cd "$(dirname "$0")"
export MONO_IOMAP=all
bash db/start.sh
dotnet build src/WELTEVIK.vbproj -c Release -v q -nologo
BIN=src/bin/Release/net48
# The connection settings (the password as WELTEVIK.EncryptText writes it); the login then asks for
# the program's user: admin / admin.
printf '[Connection]\nServer=127.0.0.1\nPort=3306\nUser=weltevik\nPassword=%s\nDatabase=weltevik\n' \
  "Khhv8Lwjrj20WL9so/51jw==" > "$BIN/WELTEVIK.ini"
cd "$BIN"
if [ -n "$DISPLAY" ]; then exec mono WELTEVIK.exe; fi
# No display: a virtual one, with a window manager so the windows get focus (FrmMain opens the login
# when it is first activated).
exec xvfb-run -a -s "-screen 0 1280x800x24" bash -c 'matchbox-window-manager -use_titlebar no & exec mono WELTEVIK.exe'

