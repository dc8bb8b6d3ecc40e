# Sourced by start.sh and tests/run.sh: points the program at this machine and starts the
# stand-ins it needs (the vendor's web server, the SMTP server and, with no display, Xvfb). They end
# with the shell that sourced this file.
stubs=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
export LANG=en_US.UTF-8 FONTCONFIG_FILE="$stubs/fonts.conf"
export MAILBOX=${MAILBOX:-/tmp/email-double-encrypter-mailbox}
mkdir -p "/Program Files/Email Double Encrypter"/{Files,Contacts,Pictures,Delivery} "$MAILBOX"
stub_pids=()

# One certificate for localhost, made the first time and trusted by Mono for this user (HOME).
certs="$HOME/.config/email-double-encrypter-smtp"
if [ ! -f "$certs/cert.pem" ]; then
    mkdir -p "$certs"
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj /CN=localhost -addext subjectAltName=DNS:localhost \
        -keyout "$certs/key.pem" -out "$certs/cert.pem" 2>/dev/null
    cert-sync --quiet --user "$certs/cert.pem"
fi
/usr/bin/python3 -W ignore "$stubs/smtp_server.py" "$MAILBOX" "$certs/cert.pem" "$certs/key.pem" &
stub_pids+=($!)

mono "$stubs/VendorServer/bin/Debug/net48/VendorServer.exe" 8765 &
stub_pids+=($!)
export http_proxy=http://127.0.0.1:8765

if [ -z "$DISPLAY" ]; then
    Xvfb :97 -screen 0 1600x1000x24 -nolisten tcp &
    stub_pids+=($!)
    export DISPLAY=:97
fi
trap 'kill "${stub_pids[@]}" 2>/dev/null' EXIT
sleep 2
