#!/bin/bash
# Stand-in for Windows sign-in (SSPI): a throw-away MIT Kerberos realm in the state folder, with
# its own krb5.conf, kdc.conf and ticket cache (see env.sh), a principal for the current user,
# the service principals that SqlClient asks for when it connects to the SQL Server stand-in,
# krb5kdc on a loopback port, and a ticket for the user. Safe to run again.
set -e
source "$(dirname "$0")/env.sh"
K=$STUB_STATE/krb5
REALM=STANDIN.TEST
USER_NAME=$(id -un)
HOST_NAME=$(hostname)
mkdir -p "$K"
if [ ! -f "$K/principal" ]; then
  cat > "$KRB5_CONFIG" <<CONF
[libdefaults]
  default_realm = $REALM
  dns_lookup_kdc = false
  dns_lookup_realm = false
  rdns = false
  dns_canonicalize_hostname = false
[realms]
  $REALM = {
    kdc = 127.0.0.1:$KDC_PORT
  }
CONF
  cat > "$KRB5_KDC_PROFILE" <<CONF
[realms]
  $REALM = {
    database_name = $K/principal
    key_stash_file = $K/stash
    acl_file = $K/kadm5.acl
    kdc_listen = 127.0.0.1:$KDC_PORT
    kdc_tcp_listen = 127.0.0.1:$KDC_PORT
  }
[logging]
  kdc = FILE:$K/kdc.log
CONF
  touch "$K/kadm5.acl"
  kdb5_util create -s -r "$REALM" -P "$(head -c 24 /dev/urandom | base64)" > /dev/null 2>&1
  kadmin.local -q "addprinc -randkey $USER_NAME" > /dev/null 2>&1
  kadmin.local -q "ktadd -k $K/user.keytab $USER_NAME" > /dev/null 2>&1
  # SqlClient names the service by the host as it resolves it, then the instance, lower-cased.
  for host in localhost "${HOST_NAME,,}"; do
    kadmin.local -q "addprinc -randkey MSSQLSvc/$host:sqlexpress" > /dev/null 2>&1
  done
fi
if ! { [ -f "$K/kdc.pid" ] && kill -0 "$(cat "$K/kdc.pid")" 2> /dev/null; }; then
  setsid nohup krb5kdc -n -r "$REALM" > /dev/null 2>&1 < /dev/null &
  echo $! > "$K/kdc.pid"
  for i in $(seq 50); do (echo > "/dev/tcp/127.0.0.1/$KDC_PORT") 2> /dev/null && break; sleep 0.2; done
fi
kinit -k -t "$K/user.keytab" "$USER_NAME"
