#!/usr/bin/env bash
# Sets up GLREF on Debian (Mono, Xvfb, openbox, MariaDB, and the databases glref and glref_test from src/glref.sql), then
#   bash run.sh test                                    builds and runs the tests under Xvfb and openbox
#   bash run.sh start USER ACCESS BRANCH COMPANY MENU   opens GLRef on the database glref through example/
set -e
cd "$(dirname "$0")"
[ "$(id -u)" = 0 ] || SUDO=sudo
pkgs="mono-devel libmono-system-windows-forms4.0-cil xvfb xauth openbox mariadb-server"
if ! dpkg -s $pkgs >/dev/null 2>&1; then
  $SUDO apt-get update -qq
  DEBIAN_FRONTEND=noninteractive $SUDO apt-get install -y -qq $pkgs >/dev/null
fi
$SUDO mariadb -e "select 1" >/dev/null 2>&1 || $SUDO service mariadb start >/dev/null
for db in glref glref_test; do
  $SUDO mariadb -e "create database if not exists $db; create user if not exists 'glref'@'localhost' identified by 'glref'; grant all on $db.* to 'glref'@'localhost';"
  $SUDO mariadb $db < src/glref.sql
done
export MONO_IOMAP=all
case "$1" in
  test) xvfb-run -a sh -c 'openbox >/dev/null 2>&1 & sleep 1; dotnet test tests/GLREF.Tests.vbproj' ;;
  start) shift
    dotnet build example/GLRefStart.vbproj -v q -nologo
    mono example/bin/Debug/net48/GLRefStart.exe "server=localhost;user id=glref;password=glref;database=glref;sslmode=none" "$@" ;;
  *) echo "usage: bash run.sh test | start USER ACCESS BRANCH COMPANY MENU" >&2; exit 2 ;;
esac
