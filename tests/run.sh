#!/bin/bash
# すべてをビルドし、テストを一時フォルダ（= テスト中の Application.StartupPath）で実行する。
# 画面が要るので、DISPLAY が無ければ使い捨ての Xvfb を立てる。
set -e
cd "$(dirname "$0")/.."
# ONLY=J700 bash tests/run.sh: そのプログラムのテストだけ（開発中に使う）
if [ -n "${ONLY:-}" ]; then
  dotnet build tests/Tests.vbproj -nologo -v q -p:Only="$ONLY" -p:BuildProjectReferences=false
  out=tests/bin/$ONLY
else
  dotnet build aoiro6.sln -nologo -v q
  out=tests/bin/All
fi
work=$(mktemp -d)
cp -r "$out"/. "$work/"
cd "$work"
set +e
if [ -z "${DISPLAY:-}" ]; then
  # 空いている番号で使い捨ての画面を立てる（番号は Xvfb 自身が選ぶ）
  Xvfb -displayfd 3 -screen 0 1280x1024x24 -nolisten tcp 3>"$work/display" 2>/dev/null &
  xvfb=$!
  for _ in $(seq 50); do [ -s "$work/display" ] && break; sleep 0.2; done
  export DISPLAY=":$(cat "$work/display")"
  for _ in $(seq 50); do xdpyinfo >/dev/null 2>&1 && break; sleep 0.2; done
fi
mono xunit.console.exe Tests.dll -noappdomain -parallel none -noshadow -xml results.xml "$@"
rc=$?
[ -n "${xvfb:-}" ] && kill "$xvfb"
set -e
[ -f results.xml ] || exit 1
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse("results.xml").getroot().find("assembly")
print(f"{a.get('passed')} passed, {a.get('failed')} failed, {a.get('skipped')} skipped")
PY
exit $rc
