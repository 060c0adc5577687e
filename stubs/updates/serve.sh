#!/bin/sh
# Stands in for the update server (updates.example, named in Start.vb): points updates.example at
# this machine in /etc/hosts and serves this folder's Download/ files (UChangeList.txt, the
# updater's change list, and an UpDater.exe placeholder) over HTTP on port 80. Needs root.
# Run it in the background; stop the server by its process id. Without it, nothing answers.
cd "$(dirname "$0")" || exit 1
grep -q ' updates.example$' /etc/hosts || echo '127.0.0.1 updates.example' >> /etc/hosts
exec python3 -m http.server 80 --bind 127.0.0.1
