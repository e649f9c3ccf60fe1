#!/usr/bin/env bash
# Installs the OLE DB stand-in (stubs/OleDb) as Mono's System.Data.OleDb provider, the way a data
# provider is installed on a machine: the assembly goes into the global assembly cache (package
# dalrelia-oledb, with NPOI and its libraries beside it in <mono lib>/dalrelia-oledb), and the
# DbProviderFactories entry of the invariant name System.Data.OleDb in Mono's machine.config names
# its factory. Needs root (gacutil, /etc/mono); run it again after changing the stand-in.
set -euo pipefail
cd "$(dirname "$0")"

package=dalrelia-oledb
machine_config=${MONO_MACHINE_CONFIG:-/etc/mono/4.5/machine.config}
mono_lib="$(dirname "$(dirname "$(command -v mono)")")/lib/mono"
out=$(mktemp -d)
trap 'rm -rf "$out"' EXIT

dotnet build Dalrelia.OleDbStandIn.vbproj -nologo -v quiet -clp:NoSummary -o "$out"
dll="$out/Dalrelia.OleDbStandIn.dll"
token=$(sn -T "$dll" | sed -n 's/^Public Key Token: *//p' | tr -d '[:space:]')
version=$(monodis --assembly "$dll" | sed -n 's/^Version: *//p' | tr -d '[:space:]')
type="Dalrelia.OleDbStandIn.OleDbStandInFactory, Dalrelia.OleDbStandIn, Version=$version, Culture=neutral, PublicKeyToken=$token"

# The assembly cache: the stand-in, and the libraries it loads from the package folder.
gacutil -u Dalrelia.OleDbStandIn >/dev/null 2>&1 || true
gacutil -i "$dll" -package "$package" >/dev/null
for lib in "$out"/*.dll; do
  [ "$(basename "$lib")" = Dalrelia.OleDbStandIn.dll ] && continue
  install -m 644 "$lib" "$mono_lib/$package/"
done

# machine.config: the System.Data.OleDb entry names the stand-in's factory (the first run keeps the
# original file beside it).
[ -f "$machine_config.dalrelia-orig" ] || cp "$machine_config" "$machine_config.dalrelia-orig"
if grep -q 'invariant="System.Data.OleDb"' "$machine_config"; then
  TYPE="$type" perl -0pi -e 's/(<add\b[^>]*?invariant="System\.Data\.OleDb"[^>]*?type=")[^"]*(")/$1$ENV{TYPE}$2/s' "$machine_config"
else
  TYPE="$type" perl -0pi -e 's#(</DbProviderFactories>)#<add name="OleDb Data Provider" invariant="System.Data.OleDb" description="OLE DB stand-in (Excel, dBase)" type="$ENV{TYPE}"/>\n$1#' "$machine_config"
fi
grep -q "PublicKeyToken=$token" "$machine_config"
echo "System.Data.OleDb -> $type"
