#!/usr/bin/env bash
# Builds the program, its stand-ins and its tests, then:
#   bash ralmelin.sh test    runs the tests under Xvfb, with a HOME of their own
#   bash ralmelin.sh start   installs the setup stand-in, starts the settings server stand-in on 127.0.0.1:8765
#                            and starts the program from its folder, with its settings address pointed there,
#                            on the display in DISPLAY, or under Xvfb where there is none
set -eo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build tests/Tests.vbproj -nologo -v q
app=src/bin/Debug/net48
mkdir -p "$app/SSH" "$app/updates" tests/bin/Debug/net48/SSH
# The tunnel stand-in is bundled into a native executable so that its process is named myentunnel.
mkbundle --simple --machine-config /etc/mono/4.5/machine.config --config /etc/mono/config \
  -o "$app/SSH/myentunnel.exe" stubs/MyEnTunnel/bin/Debug/net48/myentunnel.exe > /dev/null
cp "$app/SSH/myentunnel.exe" tests/bin/Debug/net48/SSH/
case "$1" in
  test)
    runner=~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
    cd tests/bin/Debug/net48
    # The tests' desktop captures, user settings and HKCU registry values go to a HOME of their own.
    home=$(mktemp -d) && trap 'rm -rf "$home"' EXIT
    env -u XDG_CONFIG_HOME -u XDG_DATA_HOME -u XDG_DESKTOP_DIR HOME="$home" xvfb-run -a mono "$runner" Tests.dll -parallel none -noappdomain ;;
  start)
    server=stubs/SettingsServer/bin/Debug/net48
    mono "$server/setup.exe"
    mono "$server/SettingsServer.exe" 8765 & trap 'kill $!' EXIT
    cd "$app"
    # The settings address is a user setting: where Mono keeps this program's user settings, it is pointed at the stand-in.
    config=~/.local/share/Ralmelin/Ralmelin.exe_Url_$(printf "file://$PWD/Ralmelin.exe" | sha1sum | cut -c1-40)/user.config
    if [ ! -f "$config" ]; then
      mkdir -p "$(dirname "$config")"
      printf '%s\n' '<?xml version="1.0" encoding="utf-8"?>' '<configuration><configSections>' \
        '<sectionGroup name="userSettings" type="System.Configuration.UserSettingsGroup, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089">' \
        '<section name="Ralmelin.My.MySettings" type="System.Configuration.ClientSettingsSection, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089" />' \
        '</sectionGroup></configSections><userSettings><Ralmelin.My.MySettings>' \
        '<setting name="SettingsURL" serializeAs="String"><value>http://127.0.0.1:8765/settings/getSettings.asp</value></setting>' \
        '</Ralmelin.My.MySettings></userSettings></configuration>' > "$config"
    fi
    if [ -n "$DISPLAY" ]; then mono Ralmelin.exe; else xvfb-run -a -s "-screen 0 1280x800x24" mono Ralmelin.exe; fi ;;
esac
