#!/bin/bash
# すべてをビルドし、テストを一時フォルダ（= テスト中の Application.StartupPath）で実行する。
# 画面が要るので DISPLAY が無ければ xvfb-run で包む。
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
run() { mono xunit.console.exe Tests.dll -noappdomain -parallel none -noshadow -xml results.xml "$@"; }
set +e
if [ -z "$DISPLAY" ]; then
  xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe Tests.dll -noappdomain -parallel none -noshadow -xml results.xml "$@"
else
  run "$@"
fi
rc=$?
set -e
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse("results.xml").getroot().find("assembly")
print(f"{a.get('passed')} passed, {a.get('failed')} failed, {a.get('skipped')} skipped")
PY
exit $rc
