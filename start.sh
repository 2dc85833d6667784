#!/usr/bin/env bash
# Builds the five sites and serves them on http://127.0.0.1:8080/<folder>/WebForm1.aspx.
# With arguments, runs them as a command while the sites are up, then stops and exits with its status.
set -eu
root=$(cd "$(dirname "$0")" && pwd)
for proj in "$root"/00*/src/*.??proj; do
    dotnet build "$proj" -nologo -v quiet
done
apps=
for dir in "$root"/00*/; do
    name=$(basename "$dir")
    apps="$apps${apps:+,}/$name/:$dir"src
done
run=$(mktemp -d)
# Windows sets COMPUTERNAME; boot.ini comes from stubs/c:/, which MONO_IOMAP lets c:\\boot.ini reach.
export COMPUTERNAME=${COMPUTERNAME:-$(hostname)}
(cd "$root/stubs" && MONO_IOMAP=all exec fastcgi-mono-server4 --applications="$apps" --socket=tcp:127.0.0.1:9000) &
mono_pid=$!
nginx -p "$run/" -c "$root/nginx.conf" -g 'daemon off;' &
nginx_pid=$!
trap 'kill $mono_pid $nginx_pid 2>/dev/null; wait; rm -rf "$run"' EXIT
if [ $# -eq 0 ]; then
    wait
else
    # nginx answers 502 until the FastCGI server listens.
    until curl -s -o /dev/null -w '%{http_code}' http://127.0.0.1:8080/ | grep -qv '^000$\|^502$'; do
        kill -0 $mono_pid $nginx_pid || exit 1
        sleep 1
    done
    "$@"
fi
