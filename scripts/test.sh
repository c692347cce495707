#!/usr/bin/env bash
# Builds both parts and runs all the tests under Mono (under xvfb-run without a display), on a
# fresh MariaDB database named after this checkout's folder.
set -e
here=$(cd "$(dirname "$0")/.." && pwd)
bash "$here/scripts/db.sh"
export RENLETIA_TEST_DB=${RENLETIA_TEST_DB:-renletia_test_$(basename "$here" | tr -c 'a-zA-Z0-9\n' _)}
export NUGET_PACKAGES=${NUGET_PACKAGES:-$HOME/.nuget/packages} DOTNET_CLI_HOME=${DOTNET_CLI_HOME:-$HOME}
# Mono keeps GetSetting/SaveSetting under $HOME/.mono: the tests' settings stay their own.
export HOME=$(mktemp -d) MONO_IOMAP=all FONTCONFIG_FILE="$here/RenleTia/fonts.conf"
# The program reads and writes dates day-first with "/" (dd/MM/yyyy), as under a British locale.
export LANG=en_GB.UTF-8; unset LC_ALL
# The SMS gateway's stand-in answers for the gateway's host name on this machine.
grep -q " textart.in" /etc/hosts || echo "127.0.0.1 textart.in" >> /etc/hosts
export SMS_LOG=/tmp/renletia_sms.log
if ! (exec 3<>/dev/tcp/127.0.0.1/80) 2>/dev/null; then
  python3 "$here/stubs/SmsGateway/sms_gateway.py" --port 80 --log "$SMS_LOG" & sms=$!
  trap 'kill $sms' EXIT
fi
run=""; [ -z "$DISPLAY" ] && run="xvfb-run -a"
# Mono at times hangs the test host outside any test (starting the UI thread, or aborting in
# libgdiplus while the test domain unloads after the last test): a run that no test failed but that
# did not end well, or not within 10 minutes, is made once more.
log=$(mktemp)
for try in 1 2; do
  set +e
  $run timeout -k 20 600 dotnet test "$here/RenleTia.slnx" "$@" > "$log" 2>&1
  rc=$?
  set -e
  cat "$log"
  [ $rc -eq 0 ] && break
  pkill -9 -f testhost.net48 || true
  grep -qE "^ +Failed [A-Za-z]" "$log" && break
  [ $try -eq 1 ] && echo "The test host did not end well though no test failed: running the tests once more."
done
rm -f "$log" "$here"/RenleTia/mono_crash.* "$here"/RenleTia/tests/RenleTia.Tests/mono_crash.*
exit $rc
