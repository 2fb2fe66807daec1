#!/bin/bash
# Starts the stand-ins for the program's cloud hosts: its web service (CloudStandIn.exe, this folder) on
# 127.0.0.1:<http port> and its FTP server (Debian pure-ftpd, one virtual user per account of the data file)
# on 127.0.0.1:<ftp port>; prints on stdout the config.ini lines that point the program at them
# (its proxy settings) and turn its cloud on.
# usage: start.sh <http port> <ftp port> <work folder>   (data: <work>/cloud.xml, made from seed.xml when missing)
# stop:  kill $(cat <work>/cloud.pid) $(cat <work>/pureftpd.pid)      needs root (pure-ftpd, useradd)
set -e
HTTP=${1:?http port}; FTP=${2:?ftp port}; mkdir -p "${3:?work folder}"; W=$(cd "$3" && pwd)
D=$(cd "$(dirname "$0")" && pwd); EXE=$D/bin/Debug/net48/CloudStandIn.exe; DATA=$W/cloud.xml
command -v pure-pw >/dev/null || { echo "pure-ftpd is missing: apt-get install pure-ftpd" >&2; exit 1; }
[ -f "$EXE" ] || (cd "$D" && dotnet build -v q >&2)
id ftpvirt >/dev/null 2>&1 || useradd -r -s /usr/sbin/nologin ftpvirt
rm -f "$W/pureftpd.passwd" "$W/pureftpd.pdb"
mono "$EXE" --ftp "$DATA" | while read -r U P; do
  mkdir -p "$W/ftp/$U"
  # pure-pw's own argon2 hash costs seconds per login: a crypt(3) SHA-512 hash, in pure-pw's line format
  echo "$U:$(openssl passwd -6 "$P"):$(id -u ftpvirt):$(id -g ftpvirt)::$W/ftp/$U/./::::::::::::" >>"$W/pureftpd.passwd"
done
pure-pw mkdb "$W/pureftpd.pdb" -f "$W/pureftpd.passwd"
chown -R ftpvirt: "$W/ftp"
nohup pure-ftpd -l puredb:"$W/pureftpd.pdb" -S 127.0.0.1,"$FTP" -p "${PASV_PORTS:-30000:30009}" -E -4 >/dev/null 2>&1 &
echo $! >"$W/pureftpd.pid"
nohup mono "$EXE" "$HTTP" "$DATA" >"$W/cloud.log" 2>&1 &
echo $! >"$W/cloud.pid"
for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/"$HTTP") 2>/dev/null && break; sleep 0.2; done
printf '[PROXY]\nACTIF=1\nSERVEUR_HTTP=127.0.0.1:%s\nSERVEUR_FTP=127.0.0.1:%s\n[CLOUD]\nACTIF=1\n' "$HTTP" "$FTP"
