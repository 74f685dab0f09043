#!/bin/sh
# Stand-in for the API bridge to the broker's trading station (VDSYST\apimodulpfad.txt names this file): runs ExterneModule.exe in that mode.
exec mono "$(dirname "$0")/bin/Debug/net48/ExterneModule.exe" apimodul "$@"
