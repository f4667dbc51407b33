#!/bin/sh
# Stand-in for the registry's FTP server of the points files (PUNTI-I sent, PUNTI-O fetched):
# Debian's python3-pyftpdlib on 127.0.0.1, one user, serving and storing the files of a folder.
#   sh puntiftp.sh FOLDER [PORT [USER [PASSWORD]]]      (defaults: 2121 mctc mctc)
mkdir -p "$1"
exec /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p "${2:-2121}" -w -d "$1" -u "${3:-mctc}" -P "${4:-mctc}"
