#!/usr/bin/env bash
# Installs what the programs need on Debian (as root), builds everything, and writes the install record
# that a Windows installer would write: HKLM\SOFTWARE\CalroNia\CalroNia Modern\Settings in Mono's registry,
# with the installed folder (InstalledPath) and the empty registration (User, EMail) that frmAbout fills.
set -e
cd "$(dirname "$0")"
export DEBIAN_FRONTEND=noninteractive
apt-get update -qq >/dev/null
apt-get install -y -qq mono-complete xvfb xauth libodbcinst2 sqlite3 gcc make xdg-utils x11-apps >/dev/null
dotnet build CalroNia.sln -nologo -v q
APPDIR="$(pwd)/001_CalroNiaModern/src/bin/Debug/net48/"
KEY="/etc/mono/registry/LocalMachine/software/calronia/calronia modern/settings"
mkdir -p "$KEY"
if [ ! -f "$KEY/values.xml" ]; then
  printf '<values>\n<value name="InstalledPath" type="string">%s</value>\n<value name="User" type="string"></value>\n<value name="EMail" type="string"></value>\n</values>\n' "$APPDIR" > "$KEY/values.xml"
else
  APPDIR="$APPDIR" perl -0pi -e 's#(name="InstalledPath"\s+type="string">)[^<]*#$1$ENV{APPDIR}#' "$KEY/values.xml"
fi
