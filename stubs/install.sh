#!/bin/sh
# Stands in for the program's Windows installer: records the install type (Win, Palm, WM or BB;
# Win by default) and the install date where Mono keeps HKLM\Software\QuareNo\InfoSafe.
type=${1:-Win}
dir=/etc/mono/registry/LocalMachine/software/quareno/infosafe
mkdir -p "$dir"
cat > "$dir/values.xml" <<END
<values>
<value name="install_type" type="string">$type</value>
<value name="install_date" type="string">$(date '+%m/%d/%Y %H:%M:%S')</value>
</values>
END
