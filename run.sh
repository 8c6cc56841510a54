#!/usr/bin/env bash
# ./run.sh test          installs what the build needs, builds both programs and runs every test
# ./run.sh carddesigner  starts the Card designer
# ./run.sh lockmanager   starts the Lock manager
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
export MONO_IOMAP=all
# "Microsoft Sans Serif", the forms' font, drawn with Liberation Sans (its metrics, unlike the fallback's).
export FONTCONFIG_FILE="$ROOT/fonts.conf"

install() {
    export DEBIAN_FRONTEND=noninteractive
    apt-get update -qq
    apt-get install -y -qq mono-complete xvfb libgdiplus cups printer-driver-cups-pdf sqlite3 fonts-liberation poppler-utils >/dev/null
}

printer() {
    # A PDF printer in CUPS: printed pages land as PDF files in ~/PDF.
    pgrep -x cupsd >/dev/null || cupsd
    for i in $(seq 20); do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
    lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
    lpoptions -d PDF >/dev/null
}

runtests() {
    local passed=0 failed=0 p f
    for t in LockManager Carddesigner; do
        local dir="$ROOT/tests/$t.Tests/bin/Debug/net48"
        (cd "$dir" && rm -f results.xml && timeout 1800 xvfb-run -a -s "-screen 0 1280x1024x24" \
            mono xunit.console.exe "$t.Tests.dll" -noappdomain -parallel none -xml results.xml) || true
        p=$(grep -o 'passed="[0-9]*"' "$dir/results.xml" 2>/dev/null | head -1 | tr -dc 0-9 || true)
        f=$(grep -o 'failed="[0-9]*"' "$dir/results.xml" 2>/dev/null | head -1 | tr -dc 0-9 || true)
        [ -n "$p" ] || { p=0; f=1; echo "$t.Tests: no results"; }
        passed=$((passed + p)); failed=$((failed + ${f:-0}))
    done
    echo "$passed passed, $failed failed"
    [ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
}

case "${1:-}" in
    test)
        install
        printer
        dotnet build Programs.sln
        runtests ;;
    carddesigner)
        printer
        cd 002_LockManager/src/bin/Debug/net48 && exec mono "Card designer.exe" ;;
    lockmanager)
        printer
        cd 002_LockManager/src/bin/Debug/net48 && exec mono LockManager.exe ;;
    *)
        sed -n '2,4p' "$0"; exit 2 ;;
esac
