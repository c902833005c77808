#!/bin/sh
# Stand-in for the management-software import that Zalsarex runs by Shell with
# My.Settings.EsecuzioneImportGestionale (CommonZalsarex.vb, after exporting documents), where
# "?" in the setting is replaced by the exported file's path, e.g. the setting
#   /path/to/stubs/ImportGestionale/import.sh ?
# It records what it was handed: appends the time, its arguments (one per line) and the content
# of every argument that names an existing file to import.log in $IMPORT_GESTIONALE_LOG_DIR,
# or beside this script when that is not set. Exit status 0.
dir="${IMPORT_GESTIONALE_LOG_DIR:-$(dirname "$0")}"
mkdir -p "$dir"
log="$dir/import.log"
{
    echo "=== $(date '+%Y-%m-%d %H:%M:%S') argomenti: $#"
    for a in "$@"; do
        printf '%s\n' "$a"
    done
    for a in "$@"; do
        if [ -f "$a" ]; then
            echo "--- file $a"
            cat "$a"
            echo
        fi
    done
} >> "$log"
exit 0
