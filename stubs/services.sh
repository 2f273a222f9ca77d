# Starts the stand-ins that the program needs on this machine; sourced by tests/run and
# stubs/start-program. Windows' default font (stubs/fonts.conf) and a display (Xvfb) unless one
# is set, the printer (CUPS with the cups-pdf driver as the default printer: each printed page
# lands as a PDF in ~/PDF), and the SQL Server stand-in (stubs/SqlServerStandIn) on
# 127.0.0.1:1433. A second printer PDF2 prints the same way.

start_display() {
    # Windows' default font, as stubs/fonts.conf says.
    export FONTCONFIG_FILE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)/fonts.conf"
    if [ -z "${DISPLAY:-}" ]; then
        Xvfb :99 -screen 0 1400x900x24 >/dev/null 2>&1 &
        export DISPLAY=:99
        sleep 1
        # A desktop's window manager: it maximizes the main window, as Windows does.
        openbox >/dev/null 2>&1 &
    fi
}

start_printer() {
    local sudo=""
    if [ "$(id -u)" != 0 ]; then sudo=sudo; fi
    if ! lpstat -r 2>/dev/null | grep -q "scheduler is running"; then
        $sudo cupsd
        for _ in $(seq 1 50); do
            if lpstat -r 2>/dev/null | grep -q "scheduler is running"; then break; fi
            sleep 0.2
        done
    fi
    if ! lpstat -d 2>/dev/null | grep -q 'PDF'; then
        $sudo lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
        $sudo lpadmin -d PDF
    fi
    # A second printer, for choosing one by name.
    if ! lpstat -p PDF2 >/dev/null 2>&1; then
        $sudo lpadmin -p PDF2 -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
    fi
}

# start_sqlserver DATABASE_FILE: builds and starts the stand-in; its process id is in SQLSERVER_PID.
start_sqlserver() {
    local root
    root="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"
    if (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; then
        echo "port 1433 is already in use" >&2
        return 1
    fi
    dotnet build -nologo -v q "$root/stubs/SqlServerStandIn" >/dev/null
    dotnet "$root/stubs/SqlServerStandIn/bin/Debug/net10.0/SqlServerStandIn.dll" "$1" "$root/src/data_shop.sql" &
    SQLSERVER_PID=$!
    for _ in $(seq 1 100); do
        if (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; then return 0; fi
        sleep 0.2
    done
    echo "the SQL Server stand-in did not start" >&2
    return 1
}
