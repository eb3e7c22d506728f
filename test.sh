#!/usr/bin/env bash
# Builds APhones2, starts a copy of src/ with a fresh database on a free local port (start.sh),
# runs the tests in tests/ against it, then stops the site it started.
set -u
top=$(cd "$(dirname "$0")" && pwd)
dotnet build "$top/src/APhones2.vbproj" -nologo -v quiet || exit 1
site=$(mktemp -d)
cp -r "$top/src/." "$site"
rm -f "$site"/App_Data/Phones.db* "$site"/Pictures/*.jpg "$site"/ProfilePictures/*.jpg
SITE=$site BUILD=0 "$top/start.sh" 0 > "$site/start.log" 2>&1 &
started=$!
trap 'kill $started 2>/dev/null; wait $started; rm -rf "$site"' EXIT

url=
for _ in $(seq 120); do
    url=$(sed -n 's/^APhones2 at //p' "$site/start.log")
    [ -n "$url" ] && curl -sf -o /dev/null "${url}Default2.aspx" && break
    kill -0 $started 2>/dev/null || break
    url=
    sleep 1
done
[ -n "$url" ] || { cat "$site/start.log"; echo "the site did not start"; exit 1; }

APHONES2_URL=$url APHONES2_DB=$site/App_Data/Phones.db dotnet test "$top/tests/APhones2.Tests.vbproj" -nologo 2>&1 | tee "$site/test.log"
status=${PIPESTATUS[0]}
sed -n 's/.*Failed: *\([0-9]*\), Passed: *\([0-9]*\),.*/\2 passed, \1 failed/p' "$site/test.log"
exit "$status"
