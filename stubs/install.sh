#!/bin/sh
# Stands in for the program's Windows installer: records the install type (Win, Palm, WM or BB;
# Win by default) and the install date where Mono keeps HKLM\Software\QuareNo\InfoSafe, and puts
# the handheld sync stand-ins (stubs/handheld/) for that type in the program folder (second
# argument; src/bin/Debug by default).
type=${1:-Win}
bin=${2:-"$(dirname "$0")/../src/bin/Debug"}
dir=/etc/mono/registry/LocalMachine/software/quareno/infosafe
mkdir -p "$dir"
cat > "$dir/values.xml" <<END
<values>
<value name="install_type" type="string">$type</value>
<value name="install_date" type="string">$(date '+%m/%d/%Y %H:%M:%S')</value>
</values>
END

hh="$(dirname "$0")/handheld"
mkdir -p "$bin"
bin=$(cd "$bin" && pwd)
case $type in
Palm)
    cp "$hh/CondReg.exe" "$hh/CASLcn20.dll" "$hh/CASLCopy.exe" "$hh/HSAPI.dll" "$hh/Instaide.dll" \
        "$hh/InfoSafe_Installer.prc" "$bin/"
    chmod +x "$bin/CondReg.exe" "$bin/CASLCopy.exe"
    ;;
WM)
    cp "$hh/winmobile_desktop.exe" "$hh/wm_sync.exe" "$bin/"
    chmod +x "$bin/winmobile_desktop.exe" "$bin/wm_sync.exe"
    # ActiveSync's HKLM\Software\Microsoft\Windows CE Services\AutoStartOnConnect "QuareNo Sync"
    dir="/etc/mono/registry/LocalMachine/software/microsoft/windows ce services/autostartonconnect"
    mkdir -p "$dir"
    cat > "$dir/values.xml" <<END
<values>
<value name="QuareNo Sync" type="string">$bin/wm_sync.exe</value>
</values>
END
    ;;
BB)
    cp "$hh/infosafe.alx" "$bin/"
    ;;
esac
