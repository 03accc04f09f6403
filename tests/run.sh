#!/usr/bin/env bash
# ビルドして全テストを実行する(README のテストコマンド)。
set -eu
cd "$(dirname "$0")/.."
dotnet build tests/tests.vbproj -nologo -v q
out=tests/bin/Debug/net48
export TZ=Asia/Tokyo LANG=ja_JP.UTF-8 MONO_IOMAP=all
cd "$out"
set +e
xvfb-run -a mono xunit.console.exe tests.dll -noappdomain -parallel none -noshadow | tee run.log
rc=${PIPESTATUS[0]}
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/echo "$((\1-\3-\4)) passed, $((\2+\3)) failed, \4 skipped"/p' run.log | tail -1 | bash
exit $rc
