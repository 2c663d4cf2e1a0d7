#!/bin/sh
# Stand-in for the Windows host: makes this machine's Mono registry look as Windows' does for
# the startup list. It creates Software\Microsoft\Windows\CurrentVersion and its Run key in
# HKLM and HKCU, and sets HKLM ...\Explorer\Shell Folders "Common Startup" to a folder, the
# one given or ~/GoldStartUpControl/Startup, which it creates. It adds no entries of its own.
# Mono keeps HKLM in /etc/mono/registry and HKCU in ~/.mono/registry, or both under
# $MONO_REGISTRY_PATH when that is set.
set -e
folder=$(realpath -m "${1:-$HOME/GoldStartUpControl/Startup}")
machine=${MONO_REGISTRY_PATH:-/etc/mono/registry}/LocalMachine/software/microsoft/windows/currentversion
user=${MONO_REGISTRY_PATH:-$HOME/.mono/registry}/CurrentUser/software/microsoft/windows/currentversion
mkdir -p "$folder" "$machine/run" "$user/run" "$machine/explorer/shell folders"
printf '<values>\n<value name="Common Startup"\ntype="string">%s</value>\n</values>\n' \
    "$(printf '%s' "$folder" | sed 's/&/\&amp;/g; s/</\&lt;/g; s/>/\&gt;/g')" \
    > "$machine/explorer/shell folders/values.xml"
echo "Common Startup: $folder"
