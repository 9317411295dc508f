#!/bin/bash
# Builds when needed and starts the viewer under Mono, with the stand-ins: the game stand-in
# writes a live chat log into an install dir, and the Growl stand-in listens on 127.0.0.1:23053.
# Without an X display it runs on a virtual one (xvfb-run).
set -e
cd "$(dirname "$0")"
dotnet build src/FNFUtility.vbproj -nologo -v q
dotnet build stubs/StandIns/StandIns.vbproj -nologo -v q

inst="${MHF_INSTALL_DIR:-${TMPDIR:-/tmp}/mhf_install}"
mkdir -p "$inst"
cfg=src/bin/Debug/mhf_logview.cfg
if [ ! -f "$cfg" ]; then
    cat > "$cfg" <<XML
<?xml version="1.0" encoding="utf-8"?>
<LogViewerConfig>
  <InstallDirPath>$inst/</InstallDirPath>
  <IsReadRegistry>false</IsReadRegistry>
  <FontName>IPAGothic</FontName>
</LogViewerConfig>
XML
fi

trap 'kill $(jobs -p) 2>/dev/null' EXIT
mono stubs/StandIns/bin/Debug/StandIns.exe growl &
mono stubs/StandIns/bin/Debug/StandIns.exe game "$inst" "${MHF_GAME_DELAY:-1000}" "${MHF_GAME_ROUNDS:-40}" &

export MONO_IOMAP=all
if [ -n "$DISPLAY" ]; then
    mono src/bin/Debug/mhf_logview.exe
else
    xvfb-run -a -s "-screen 0 1280x800x24" mono src/bin/Debug/mhf_logview.exe
fi
