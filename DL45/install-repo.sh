#!/bin/bash
# Installs the Data Loader repository as the product's installer does: the folder DLFolder (Mono's
# LocalApplicationData + TalnoNia) with its log folder, the template DLRepoInit.sdf, and dlrepo.sdf
# made from it unless one is already there (it holds the saved sessions). Needs the sqlite3 CLI.
set -e
src="$(cd "$(dirname "$0")" && pwd)"
dir="${XDG_DATA_HOME:-$HOME/.local/share}/TalnoNia"
mkdir -p "$dir/Data Loader Logs"
tmp="$(mktemp "$dir/DLRepoInit.XXXXXX")"
sqlite3 "$tmp" < "$src/DLRepoInit.sql"
mv -f "$tmp" "$dir/DLRepoInit.sdf"
[ -e "$dir/dlrepo.sdf" ] || cp "$dir/DLRepoInit.sdf" "$dir/dlrepo.sdf"
