#!/bin/sh
# Stand-in for the Windows print spooler's printers: starts CUPS (Debian's cups) if it is not
# running and adds one raw queue for each model of src/xcwtiff.ini, plus one whose model the ini
# lacks. Each queue's PPD names the model's data file (*PCFileName), and each sends its jobs to
# the printer stand-in's raw port, 127.0.0.1:9100.
set -e
here=$(cd "$(dirname "$0")" && pwd)
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
    /usr/sbin/cupsd
    for i in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
fi
add() {
    ppd=$(mktemp --suffix=.ppd)
    sed "s/@DATAFILE@/$2/; s/@MODEL@/$1/g" "$here/printer.ppd" > "$ppd"
    lpadmin -p "$1" -E -v socket://127.0.0.1:9100 -P "$ppd" 2>/dev/null
    rm -f "$ppd"
}
add NS900 ONS900.PPD
add DC220 ODC220.PPD
add XP50 OXP50.PPD
add UX10 OUX10.PPD
