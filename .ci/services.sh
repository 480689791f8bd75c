#!/usr/bin/env bash
# Starts the local services SnapshotLoader's tests talk to, each on this machine only:
#   MariaDB with stubs/rest/schema.sql, the web service's stand-in on http://127.0.0.1:8081,
#   and an sshd on 127.0.0.1:22 with a throwaway host key (/tmp/loader-sshd) and user loadertest/loadertest.
set -euo pipefail
cd "$(dirname "$0")/.."

if ! mysqladmin ping >/dev/null 2>&1; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  (mysqld_safe >/tmp/mariadb.log 2>&1 &)
  for i in $(seq 1 60); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
fi
mysql < stubs/rest/schema.sql

if ! curl -s http://127.0.0.1:8081/sugarcrm/rest/check.php >/dev/null 2>&1; then
  (nohup php -S 127.0.0.1:8081 -t stubs/rest >/tmp/rest-stub.log 2>&1 &)
  for i in $(seq 1 30); do curl -s http://127.0.0.1:8081/sugarcrm/rest/check.php >/dev/null 2>&1 && break; sleep 1; done
fi

id loadertest >/dev/null 2>&1 || useradd -m loadertest
echo 'loadertest:loadertest' | chpasswd
dir=/tmp/loader-sshd
if [ ! -f $dir/sshd.pid ] || ! kill -0 "$(cat $dir/sshd.pid)" 2>/dev/null; then
  mkdir -p $dir /run/sshd
  [ -f $dir/ssh_host_ed25519_key ] || ssh-keygen -q -t ed25519 -N '' -f $dir/ssh_host_ed25519_key
  cat > $dir/sshd_config <<CONF
Port 22
ListenAddress 127.0.0.1
HostKey $dir/ssh_host_ed25519_key
PidFile $dir/sshd.pid
PasswordAuthentication yes
KbdInteractiveAuthentication no
UsePAM yes
Subsystem sftp internal-sftp
CONF
  /usr/sbin/sshd -f $dir/sshd_config
fi
