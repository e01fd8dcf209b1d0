#!/bin/sh
# Builds the program and starts it as a user does. Its working folder is run/app (kept between
# runs), where each Denkiya file is laid as the file C:\Denkiya\NAME unless one is already there,
# so what the program saved survives.
set -e
cd "$(dirname "$0")"
root=$PWD
dotnet build src/XP.vbproj -nologo -v q -clp:ErrorsOnly
mkdir -p run/app && cd run/app
for file in "$root"/Denkiya/*; do
  name="C:\\Denkiya\\$(basename "$file")"
  [ -e "$name" ] || cp "$file" "$name"
done
export LANG=ja_JP.UTF-8 PATH="$root/stubs:$PATH"
exec mono "$root/src/bin/Debug/net48/XP.exe" "$@"
