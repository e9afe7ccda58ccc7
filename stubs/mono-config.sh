# Writes to $1 a Mono config made from the system's, in which MonoPosixHelper's set_signal is
# libc's sched_yield (returns 0): Mono's SerialPort.Open sets DTR and RTS with ioctls that the
# modem stand-in's pseudo-terminal refuses. Every other function of that library maps to itself.
lib=$(ls /usr/lib/libMonoPosixHelper.so /usr/lib/*/libMonoPosixHelper.so 2>/dev/null | head -n 1)
entries=$(nm -D --defined-only "$lib" | awk -v lib="$lib" '$2 == "T" && $3 != "set_signal" { printf "<dllentry dll=\"%s\" name=\"%s\" target=\"%s\"/>", lib, $3, $3 }')
sed "s|<dllmap dll=\"MonoPosixHelper\"[^>]*/>|<dllmap dll=\"MonoPosixHelper\" target=\"$lib\" os=\"!windows\"><dllentry dll=\"libc.so.6\" name=\"set_signal\" target=\"sched_yield\"/>$entries</dllmap>|" /etc/mono/config > "$1"
