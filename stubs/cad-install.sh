#!/usr/bin/env bash
# Stand-in for the CAD program's installation: writes the registry values that main_form's Load
# follows into Mono's per-user registry under $HOME, and lays out the sample alias file (with the
# CRLF line ends the program splits on) in a folder outside the checkout, keeping one already there.
set -eu
root="$HOME/.local/share/shortcutmaker-cad"
registry="$HOME/.mono/registry/CurrentUser/software/autodesk"
value() {  # folder, value name, value
    mkdir -p "$1"
    printf '<values>\n<value name="%s" type="string">%s</value>\n</values>\n' "$2" "$3" > "$1/values.xml"
}
value "$registry" curprod r1
value "$registry/r1" curver c1
value "$registry/r1/c1" curver l1
value "$registry/r1/c1/l1" RoamableRootFolder "$root"
mkdir -p "$root/support"
[ -e "$root/support/acad.pgp" ] || sed 's/$/\r/' "$(dirname "$0")/acad.pgp" > "$root/support/acad.pgp"
