#!/usr/bin/env bash
# Starts the JBOX board stand-in on a pseudo-terminal pair and prints how to connect the program to it.
#   bash stubs/board.sh [VERSION] [FOLDER]     VERSION as PDT415, PDT409, PDT411, PDT417, PDT418, PDT419,
#                                             P35001-012 (release 012) or P35004; default PDT415
#   bash stubs/board.sh config [FOLDER]       only writes the Mono config and prints its path
# FOLDER (default /tmp/jbox) holds the port links, the board's flash.txt and signals.txt (mV/V per channel).
set -euo pipefail
root="$(cd "$(dirname "$0")/.." && pwd)"
mode="${1:-PDT415}"
dir="${2:-/tmp/jbox}"
mkdir -p "$dir"
# Mono's SerialPort sets RTS/DTR on open, which a pseudo-terminal refuses: answer set_signal through getpid.
entries='<dllentry dll="libc.so.6" name="set_signal" target="getpid"/>'
for f in open_serial close_serial read_serial write_serial poll_serial set_attributes get_bytes_in_buffer \
         discard_buffer get_signals breakprop is_baud_rate_legal CreateZStream CloseZStream Flush ReadZStream \
         WriteZStream CreateNLSocket ReadEvents CloseNLSocket; do
  entries+="<dllentry dll=\"libMonoPosixHelper.so\" name=\"$f\" target=\"$f\"/>"
done
sed "s#<dllmap dll=\"MonoPosixHelper\".*#<dllmap dll=\"MonoPosixHelper\" target=\"\$mono_libdir/libMonoPosixHelper.so\" os=\"!windows\">$entries</dllmap>#" \
  /etc/mono/config > "$dir/mono-config"
if [ "$mode" = config ]; then echo "$dir/mono-config"; exit 0; fi

exe="$root/stubs/Board/bin/Debug/net48/Board.exe"
app="$root/src/bin/Debug/net48"
[ -f "$exe" ] || dotnet build -v q "$root/stubs/Board/Board.vbproj" >/dev/null
[ -f "$app/ConfiguratoreJBOX.exe" ] || dotnet build -v q "$root/src/ConfiguratoreJBOX.vbproj" >/dev/null
# the external programmer's stand-in goes beside the program, where FrmJBOX starts it
[ -f "$app/programmer.exe" ] || { dotnet build -v q "$root/stubs/Programmer/Programmer.vbproj" >/dev/null &&
  cp "$root/stubs/Programmer/bin/Debug/net48/programmer.exe" "$app/"; }
[ -f "$dir/signals.txt" ] || echo "0 0 0 0 0 0 0 0" > "$dir/signals.txt"
socat pty,raw,echo=0,link="$dir/board" pty,raw,echo=0,link="$dir/port" &
for _ in $(seq 50); do [ -e "$dir/board" ] && [ -e "$dir/port" ] && break; sleep 0.1; done
mono "$exe" "$dir/board" "$mode" "$dir" &
echo "JBOX board stand-in ($mode) is running; port to type into the program: $dir/port"
echo "signals in mV/V, channels 1-8: $dir/signals.txt"
echo "start the program:  cd $app && MONO_IOMAP=all MONO_CONFIG=$dir/mono-config mono ConfiguratoreJBOX.exe"
wait
