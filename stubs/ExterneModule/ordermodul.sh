#!/bin/sh
# Stand-in for the order module (VDSYST\Ordermodulpfad.txt names this file): runs ExterneModule.exe in that mode.
exec mono "$(dirname "$0")/bin/Debug/net48/ExterneModule.exe" ordermodul "$@"
