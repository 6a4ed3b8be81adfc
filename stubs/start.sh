#!/bin/sh
# Stand-in for Windows' file paths. The program loads its pictures and sound by Windows names
# (bild\n_bahn.gif, sound\sprache.wav), which Mono takes as one file name each. This builds the
# program with the stubs (-p:Stubs=true), lays in the exe's folder a link under the Windows name
# of each data file, and one beside that folder for Form2's names (Application.StartupPath & "\"),
# then starts the program from the exe's folder.
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$root/src/WindowsApplication1.vbproj" -p:Stubs=true -nologo -v:q
cd "$root/src/bin/Debug/net48"
for f in bild/* sound/*; do
    name=$(echo "$f" | tr / '\\')
    ln -sfn "$f" "$name"
    ln -sfn "net48/$f" "../net48\\$name"
done
exec mono WindowsApplication1.exe "$@"
