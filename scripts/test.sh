#!/usr/bin/env bash
# 足りないパッケージを入れ、両プロジェクトをビルドし、テスト用メールサーバーを起動して全テストを実行する。
set -eu
cd "$(dirname "$0")/.."
packages="mono-complete xvfb xauth python3-aiosmtpd dovecot-pop3d openssl fonts-noto-cjk fonts-ipafont-gothic"
missing=$(for p in $packages; do dpkg -s "$p" >/dev/null 2>&1 || echo "$p"; done)
if [ -n "$missing" ]; then
	apt-get update
	DEBIAN_FRONTEND=noninteractive apt-get install -y $missing
fi
export MONO_IOMAP=all
export FONTCONFIG_FILE="$PWD/scripts/fonts.conf"
dotnet build 002_DRADETEC/tests
dotnet build 001_MailAttachBooster/tests
bash scripts/mail-servers.sh start
trap 'bash scripts/mail-servers.sh stop' EXIT
status=0
log=$(mktemp)
dotnet test --no-build 002_DRADETEC/tests 2>&1 | tee -a "$log" || status=1
xvfb-run -a dotnet test --no-build 001_MailAttachBooster/tests 2>&1 | tee -a "$log" || status=1
# 集計行 (N passed, N failed)
sed -n 's/.*Failed: *\([0-9]*\), Passed: *\([0-9]*\).*/\2 \1/p' "$log" |
	awk '{p+=$1; f+=$2} END {print p " passed, " f " failed"}'
rm -f "$log"
exit $status
