# Environment of the stand-ins (see README): sourced by stubs/run and stubs/krb5-realm.sh.
STUBS=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
export STUB_STATE=${STUB_STATE:-$STUBS/.state}
export KRB5_CONFIG=$STUB_STATE/krb5/krb5.conf
export KRB5_KDC_PROFILE=$STUB_STATE/krb5/kdc.conf
export KRB5CCNAME=FILE:$STUB_STATE/krb5/ccache
export KDC_PORT=${KDC_PORT:-18088}
export SQL_PORT=${SQL_PORT:-14330}
export SA_PASSWORD=${SA_PASSWORD:-StandIn-2005}
export MONO_IOMAP=all
