#!/bin/sh
# Stand-in for the device: lays out its registry (Mono's), its folders and its programs, as the
# device and the program's installer leave them. Only what is missing is added, so settings and
# icon positions survive a restart.
# Usage: stubs/layout.sh [install folder]   (the folder also becomes InstalledDir, if unset)
# The owner name is $XPMOD_OWNER, "Pocket PC Owner" by default. The stand-in programs append
# "<name> [argument] ..." to /tmp/device-starts.log at every start.
set -e
HKLM="${MONO_REGISTRY_PATH:-/etc/mono/registry}/LocalMachine"
HKCU="$HOME/.mono/registry/CurrentUser"

# key FOLDER [NAME VALUE]: makes the key, and the value if the key has no values yet.
key() {
    mkdir -p "$1"
    if [ $# -eq 3 ] && ! grep -q "name=\"$2\"" "$1/values.xml" 2>/dev/null; then
        value=$(printf '%s' "$3" | sed 's/&/\&amp;/g; s/</\&lt;/g; s/>/\&gt;/g')
        entry="<value name=\"$2\" type=\"string\">$value</value>"
        if [ -f "$1/values.xml" ]; then
            sed -i "s|</values>|$(printf '%s' "$entry" | sed 's/[\\&|]/\\&/g')</values>|" "$1/values.xml"
        else
            printf '<values>%s</values>\n' "$entry" > "$1/values.xml"
        fi
    fi
}

key "$HKLM/system/explorer/shell folders" "Windows" '\windows'
key "$HKLM/system/explorer/shell folders" "My Documents" '\My Documents'
key "$HKLM/system/storagemanager/profiles/sdmemory" "Folder" "Storage Card"
key "$HKCU/controlpanel/owner" "Name" "${XPMOD_OWNER:-Pocket PC Owner}"
key "$HKCU/software/caltetec/xp modification for pocket pcs/desktop"
if [ -n "$1" ]; then
    key "$HKCU/software/caltetec/xp modification for pocket pcs" "InstalledDir" "$(cd "$1" && pwd)"
fi

mkdir -p "/windows/start menu/programs/games" "/windows/startup" "/My Documents" "/Storage Card/My Documents"
for program in iexplore.exe wmplayer.lnk; do
    if [ ! -f "/windows/$program" ]; then
        cat > "/windows/$program" <<EOF
#!/bin/sh
# Stand-in for the device's $program: records each start, with its arguments.
line="$program"; for a in "\$@"; do line="\$line [\$a]"; done
echo "\$line" >> /tmp/device-starts.log
EOF
        chmod +x "/windows/$program"
    fi
done

# The device's sound output: a machine without a sound card gets a silent one, as Mono's sound
# player never finishes a sound without a device. A sound card or an own ~/.asoundrc is left alone.
if ! grep -qs '^ *[0-9]' /proc/asound/cards && [ ! -e "$HOME/.asoundrc" ]; then
    echo 'pcm.!default { type null }' > "$HOME/.asoundrc"
fi
