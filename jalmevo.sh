#!/usr/bin/env bash
# Builds, tests and starts the launcher under Mono on Debian, with MariaDB and the stand-ins of stubs/.
#   ./jalmevo.sh test    install what is missing, build, set up, run the tests
#   ./jalmevo.sh start   install what is missing, build, set up, start the launcher (under Xvfb where there is no display)
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
app=$root/src/bin/Debug/net48
export ALSA_CONFIG_PATH=$root/stubs/alsa-null.conf DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1

install_packages() {
  local missing=()
  for p in mono-complete xvfb xauth mariadb-server gcc iproute2; do
    dpkg -s "$p" >/dev/null 2>&1 || missing+=("$p")
  done
  if [ ${#missing[@]} -gt 0 ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${missing[@]}" >/dev/null
  fi
}

build() {
  dotnet build -nologo -v q tests/Jalmevo.Tests.vbproj
  dotnet build -nologo -v q stubs/WebHost/WebHost.vbproj -o "$root/stubs/WebHost/bin/out"
  gcc -O2 -o "$app/JalmeVo.exe" stubs/native/service.c
  for name in JalmeVoLSP.exe JalmeVoLSP.64exe.exe sc JalmevoUpdate.exe; do
    cp "$app/JalmeVo.exe" "$app/$name"
  done
  gcc -O2 -o "$app/cl.exe" stubs/native/standin.c
  gcc -O2 -o "$app/DirectCap.exe" stubs/native/standin.c
  ln -sf DirectCap.exe "$app/widecap.exe"
  gcc -O2 -shared -fPIC -o "$app/libIMAGEHLP.DLL.so" stubs/native/imagehlp.c
}

setup() {
  for host in dbserver.example automation.whatismyip.com www.servicehost.example; do
    grep -q " $host\$" /etc/hosts || echo "127.0.0.1 $host" >> /etc/hosts
  done
  mysqladmin ping >/dev/null 2>&1 || service mariadb start >/dev/null
  mysql < src/schema.sql
  # The proxifier's registry key, as its installer makes it, in Mono's registry.
  local key="$HOME/.mono/registry/CurrentUser/software/bert's software/widecap"
  if [ ! -f "$key/values.xml" ]; then
    mkdir -p "$key"
    printf '<values>\n<value name="EnableWideCap"\ntype="int">0</value>\n</values>\n' > "$key/values.xml"
  fi
  if ! pgrep -f "WebHost.exe" >/dev/null; then
    nohup mono "$root/stubs/WebHost/bin/out/WebHost.exe" >/tmp/jalmevo-webhost.log 2>&1 &
    sleep 1
  fi
}

offline_server() {
  # The tests' unreachable game server: a host of their own, in a network namespace, that ignores pings.
  ip netns list | grep -q '^jalmevo-off' && return
  ip netns add jalmevo-off
  ip link add jalmevo-h type veth peer name jalmevo-n
  ip link set jalmevo-n netns jalmevo-off
  ip addr add 198.18.1.1/24 dev jalmevo-h
  ip link set jalmevo-h up
  ip netns exec jalmevo-off ip addr add 198.18.1.2/24 dev jalmevo-n
  ip netns exec jalmevo-off ip link set jalmevo-n up
  ip netns exec jalmevo-off sh -c 'echo 1 > /proc/sys/net/ipv4/icmp_echo_ignore_all'
}

display() {
  if [ -z "${DISPLAY:-}" ]; then xvfb-run -a -s "-screen 0 1024x768x24" "$@"; else "$@"; fi
}

case "${1:-}" in
  test)
    install_packages
    build
    setup
    offline_server
    runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472)
    cd "$app"
    # The runner beside the program, so that Application.StartupPath is the program's folder.
    cp -n "$runner"/* .
    # A home of their own, so that the tests leave the user's saved login, registry and service alone.
    HOME=$(mktemp -d) display mono xunit.console.exe Jalmevo.Tests.dll -parallel none -noshadow | tee /tmp/jalmevo-tests.log || true
    awk '/Total: / { gsub(",", ""); print $3 - $5 - $7 - $9 " passed, " $5 + $7 " failed" }' /tmp/jalmevo-tests.log
    grep -q "Errors: 0, Failed: 0" /tmp/jalmevo-tests.log
    ;;
  start)
    install_packages
    build
    setup
    cd "$app"
    display mono Jalmevo.exe
    ;;
  *)
    echo "usage: $0 test|start" >&2
    exit 2
    ;;
esac
