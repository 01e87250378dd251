#!/usr/bin/env bash
# Stand-in for Active Directory: provisions (once) and starts a Samba AD domain controller for
# the domain localdomain.com on loopback, waits until LDAP answers on port 389, and prints the
# account and password to log on with. Does nothing when one already runs.
# Usage: stubs/samba-dc.sh   (as root; SAMBA_DC_DIR sets where the domain is kept)
set -e
dir=${SAMBA_DC_DIR:-/var/lib/adtool-samba-dc}
pass=${SAMBA_DC_PASSWORD:-'Adtool#Pass1'}
if ! (exec 3<>/dev/tcp/127.0.0.1/389) 2>/dev/null; then
  if [ ! -f "$dir/etc/smb.conf" ]; then
    rm -rf "$dir"
    samba-tool domain provision --realm=LOCALDOMAIN.COM --domain=LOCALDOMAIN --server-role=dc \
      --dns-backend=NONE --adminpass="$pass" --targetdir="$dir" --host-name=dc1 \
      --option="interfaces = lo" --option="bind interfaces only = yes" >"$dir.log" 2>&1
    sed -i 's/^\[global\]$/&\n\tldap server require strong auth = no/' "$dir/etc/smb.conf"
  fi
  pkill -x samba 2>/dev/null || true
  rm -f /run/samba/samba.pid
  nohup samba -i -M single -s "$dir/etc/smb.conf" >"$dir/samba.log" 2>&1 &
  for _ in $(seq 60); do
    (exec 3<>/dev/tcp/127.0.0.1/389) 2>/dev/null && break
    sleep 1
  done
  (exec 3<>/dev/tcp/127.0.0.1/389) 2>/dev/null || { echo "samba did not start" >&2; exit 1; }
fi
echo "domain: localdomain.com  account: administrator@localdomain.com  password: $pass"
