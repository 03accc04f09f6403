#!/usr/bin/env bash
# 機器の代わり (stubs/devices) を GARTAFEN.INI のポート名の pty につなぐ(止めるまで動く。受け取ったコマンドを表示する)。
# 使い方: bash stubs/attach.sh <cs232|gs232b|fun232|ft736|ic9700> [実行ファイルのフォルダー]
# ローテーターは [CS232SET] CS232PRT、無線機は [CATSET] CATPRT の名前のリンク(例 COM4)を実行ファイルのフォルダーに作る。
set -eu
root=$(cd "$(dirname "$0")/.." && pwd)
dev=${1:?機器の名前}
dir=$(cd "${2:-$root/src/bin/Debug/net48}" && pwd)
case $dev in
  ft736|ic9700) sec=CATSET key=CATPRT ;;
  *) sec=CS232SET key=CS232PRT ;;
esac
port=$(sed -n "/^\[$sec\]/,/^\[/s/^$key=//p" "$dir/GARTAFEN.INI" | tr -d '\r')
dotnet build "$root/stubs/devices/devices.vbproj" -nologo -v q >/dev/null
echo "$dev -> $dir/$port" >&2
exec socat pty,raw,echo=0,link="$dir/$port" EXEC:"mono $root/stubs/devices/bin/Debug/net48/devices.exe $dev"
