#!/usr/bin/env bash
# Stand-in for registry values that Windows itself keeps and a Linux machine lacks. Writes them
# into Mono's registry files (HKEY_LOCAL_MACHINE lives under $MONO_REGISTRY_PATH, or
# /etc/mono/registry, in lower-case folders, one a key), each only where it is absent:
#   SOFTWARE\Microsoft\Windows NT\CurrentVersion  CurrentBuildNumber  string  5270
#   System\CurrentControlSet\Services\UxSms       Start               DWORD   2
#   SAM\Groups\Administrators                     Members             string array  Administrator
#   SAM\Groups\Users                              Members             string array  the user who runs this
# The last two are the local groups that stubs/DirectoryServices stands in for.
set -e
machine="${MONO_REGISTRY_PATH:-/etc/mono/registry}/LocalMachine"

add_value() {
    local key="$machine/$1"
    mkdir -p "$key"
    [ -f "$key/values.xml" ] || echo '<values>
</values>' > "$key/values.xml"
    grep -q "name=\"$2\"" "$key/values.xml" ||
        sed -i "s#</values>#<value name=\"$2\" type=\"$3\">$4</value>\n</values>#" "$key/values.xml"
}

add_value "software/microsoft/windows nt/currentversion" CurrentBuildNumber string 5270
add_value "system/currentcontrolset/services/uxsms" Start int 2
add_value "sam/groups/administrators" Members string-array "<string>Administrator</string>"
add_value "sam/groups/users" Members string-array "<string>$(id -un)</string>"
