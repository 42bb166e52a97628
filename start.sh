#!/usr/bin/env bash
# Starts the manager on this host (built by tests/run): Mono reading Windows paths, the Windows
# profile folder, the stand-ins in stubs/, and Xvfb when there is no display.
cd "$(dirname "$0")"
export MONO_IOMAP=all USERPROFILE=${USERPROFILE:-$HOME} EXPLORER_LOG=${EXPLORER_LOG:-$HOME/explorer.log}
export LD_PRELOAD=$PWD/stubs/kernel32/bin/libkernel32.so PATH=$PWD/stubs/explorer:$PATH
exe=src/bin/Debug/net48/ENBFXAASweetFXManager.exe
if [ -n "${DISPLAY:-}" ]; then exec mono $exe; else exec xvfb-run -a mono $exe; fi
