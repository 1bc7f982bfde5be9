# Starts and stops the stand-ins of a run on this machine (sourced by start.sh and test.sh):
# the SQL Server stand-in, the pseudo-terminal pairs (socat) and the device stand-ins.
# Runtime files go under run/ (git-ignored).

ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
RUN="$ROOT/run"
SQL_PORT=14330

standins_start() {
    local dbdir="$1"
    mkdir -p "$RUN" "$dbdir"
    : > "$RUN/pids"
    gcc -shared -fPIC -o "$RUN/ptyshim.so" "$ROOT/stubs/ptyshim/ptyshim.c" -ldl
    export LD_PRELOAD="$RUN/ptyshim.so"
    export MONO_IOMAP=all
    # The FTDI driver stand-in lists the pressure sensor; the DAQ stand-in reads its channel values.
    printf 'USB Pressure|PS100001|127.0.0.1:14221\n' > "$RUN/ftdi_devices.txt"
    export FTDI_DEVICES="$RUN/ftdi_devices.txt"
    [ -f "$RUN/omega_daq_channels.txt" ] || printf '21.5 22.0 22.5 23.0 23.5 24.0 24.5 25.0\n' > "$RUN/omega_daq_channels.txt"
    export OMEGA_DAQ_CHANNELS="$RUN/omega_daq_channels.txt"

    # Its one login is the user and password of the program's connection strings (App.config).
    local cs
    cs=$(grep -o 'User ID=[^<]*' "$ROOT/005_VelleDex/src/App.config" | head -1)
    mono "$ROOT/stubs/SqlServer/bin/Debug/net48/SqlServerStandIn.exe" $SQL_PORT "$dbdir" \
        "$ROOT/005_VelleDex/sql/SolvenexEnvironmentTest.sql" "$(sed 's/^User ID=\([^;]*\).*/\1/' <<< "$cs")" \
        "$(sed 's/.*;Password=\([^;]*\).*/\1/' <<< "$cs")" > "$RUN/sqlserver.log" 2>&1 &
    echo $! >> "$RUN/pids"

    # Watchport/H: the program finds it among the serial ports (/dev/ttyUSB*); the CAN adapter is
    # reached as My.Settings.SerialComPort ("com9"), a link in run/, the program's working folder.
    rm -f "$RUN/watchport-dev" "$RUN/can-dev" "$RUN/com9" /dev/ttyUSB90
    socat pty,raw,echo=0,link="$RUN/watchport-dev" pty,raw,echo=0,link=/dev/ttyUSB90 > "$RUN/socat1.log" 2>&1 &
    echo $! >> "$RUN/pids"
    socat pty,raw,echo=0,link="$RUN/can-dev" pty,raw,echo=0,link="$RUN/com9" > "$RUN/socat2.log" 2>&1 &
    echo $! >> "$RUN/pids"
    for _ in $(seq 50); do [ -e "$RUN/can-dev" ] && [ -e "$RUN/watchport-dev" ] && break; sleep 0.1; done

    mono "$ROOT/stubs/Devices/bin/Debug/net48/DeviceStandIns.exe" --watchport "$RUN/watchport-dev" \
        --can "$RUN/can-dev" --heat 8 --cool 7 --mist 9 > "$RUN/devices.log" 2>&1 &
    echo $! >> "$RUN/pids"
    for _ in $(seq 100); do (exec 3<>/dev/tcp/127.0.0.1/$SQL_PORT) 2>/dev/null && break; sleep 0.1; done
    for _ in $(seq 100); do (exec 3<>/dev/tcp/127.0.0.1/14220) 2>/dev/null && break; sleep 0.1; done
}

standins_stop() {
    [ -f "$RUN/pids" ] && xargs -r kill < "$RUN/pids" 2>/dev/null || true
    rm -f "$RUN/pids" /dev/ttyUSB90
    return 0
}
