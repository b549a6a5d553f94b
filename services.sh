#!/usr/bin/env bash
# Starts on this machine the servers the program uses (once; a running one is left as it is):
# MariaDB on 127.0.0.1:3306 with both databases, their schema and the program's database user,
# and two empty databases of the tests' own; an FTP server (pyftpdlib) on 127.0.0.1:21 for the
# site's files, reached as ftp.municipio.example through the hosts file, with an account of the
# tests' own whose root is another folder; an SMTP server (aiosmtpd)
# on 127.0.0.1:2525 that keeps every message it receives in the Maildir $MAIL_DIR. Sourced by
# start.sh and test.sh.
set -euo pipefail
SERVICES_DIR=${SERVICES_DIR:-/var/tmp/administrativoweb}
SQL_DIR="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)/src/sql"
DB_USER=adm_web
DB_PASSWORD=adm_web
DB_ADMIN=administrativo
DB_SITE=transparencia
# The tests' own databases: they empty these, never the program's.
DB_TESTS_ADMIN=${DB_ADMIN}_testes
DB_TESTS_SITE=${DB_SITE}_testes
FTP_USER=ftpweb
FTP_PASSWORD=ftpweb
export FTP_ROOT="$SERVICES_DIR/ftp"
# The tests' own FTP account and folder: they empty this one, never the program's.
FTP_TESTS_USER=${FTP_USER}_testes
FTP_TESTS_PASSWORD=${FTP_PASSWORD}_testes
export FTP_ROOT_TESTS="$SERVICES_DIR/ftp-testes"
export MAIL_DIR="$SERVICES_DIR/mail"
mkdir -p "$SERVICES_DIR"

start_mariadb() {
    local data="$SERVICES_DIR/mysql" sock="$SERVICES_DIR/mysql.sock"
    if ! mariadb-admin --socket="$sock" -uroot ping > /dev/null 2>&1; then
        if [ ! -d "$data/mysql" ]; then
            mariadb-install-db --user=root --datadir="$data" --lower-case-table-names=1 \
                --auth-root-authentication-method=socket > "$SERVICES_DIR/mysql-install.log" 2>&1
        fi
        # lower_case_table_names: the code names one table both TEMP_UPLOAD and temp_upload.
        (setsid mariadbd --user=root --datadir="$data" --socket="$sock" --bind-address=127.0.0.1 \
            --port=3306 --lower-case-table-names=1 --pid-file="$SERVICES_DIR/mysql.pid" \
            > "$SERVICES_DIR/mysql.log" 2>&1 &)
        for _ in $(seq 1 60); do
            mariadb-admin --socket="$sock" -uroot ping > /dev/null 2>&1 && break
            sleep 0.5
        done
    fi
    mariadb --socket="$sock" -uroot <<SQL
CREATE DATABASE IF NOT EXISTS $DB_ADMIN CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS $DB_SITE CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS $DB_TESTS_ADMIN CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS $DB_TESTS_SITE CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS '$DB_USER'@'localhost' IDENTIFIED BY '$DB_PASSWORD';
CREATE USER IF NOT EXISTS '$DB_USER'@'127.0.0.1' IDENTIFIED BY '$DB_PASSWORD';
GRANT ALL ON $DB_ADMIN.* TO '$DB_USER'@'localhost', '$DB_USER'@'127.0.0.1';
GRANT ALL ON $DB_SITE.* TO '$DB_USER'@'localhost', '$DB_USER'@'127.0.0.1';
GRANT ALL ON $DB_TESTS_ADMIN.* TO '$DB_USER'@'localhost', '$DB_USER'@'127.0.0.1';
GRANT ALL ON $DB_TESTS_SITE.* TO '$DB_USER'@'localhost', '$DB_USER'@'127.0.0.1';
SQL
    mariadb --socket="$sock" -uroot "$DB_ADMIN" < "$SQL_DIR/administrativo.sql"
    mariadb --socket="$sock" -uroot "$DB_SITE" < "$SQL_DIR/transparencia.sql"
}

port_open() { (exec 3<> "/dev/tcp/127.0.0.1/$1") 2> /dev/null; }

wait_port() {
    for _ in $(seq 1 40); do
        port_open "$1" && break
        sleep 0.25
    done
}

# The site's folder holds transparencia/<company code>/ (and Arquivos under it) for each company
# saved; the program makes every folder below those.
start_ftp() {
    grep -q "ftp.municipio.example" /etc/hosts || echo "127.0.0.1 ftp.municipio.example" >> /etc/hosts
    mkdir -p "$FTP_ROOT/municipio.example/transparencia" "$FTP_ROOT_TESTS"
    for codigo in $(mariadb --socket="$SERVICES_DIR/mysql.sock" -uroot -N "$DB_ADMIN" \
            -e "SELECT DISTINCT COALESCE(NULLIF(novo_codigo, ''), codigo) FROM tb_empresa"); do
        mkdir -p "$FTP_ROOT/municipio.example/transparencia/$codigo/Arquivos"
    done
    if ! port_open 21; then
        (setsid /usr/bin/python3 - "$FTP_USER" "$FTP_PASSWORD" "$FTP_ROOT" \
            "$FTP_TESTS_USER" "$FTP_TESTS_PASSWORD" "$FTP_ROOT_TESTS" > "$SERVICES_DIR/ftp.log" 2>&1 <<'PY' &
import sys
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer
authorizer = DummyAuthorizer()
for i in range(1, len(sys.argv), 3):
    authorizer.add_user(sys.argv[i], sys.argv[i + 1], sys.argv[i + 2], perm="elradfmwMT")
FTPHandler.authorizer = authorizer
FTPHandler.passive_ports = range(60000, 60100)
FTPServer(("127.0.0.1", 21), FTPHandler).serve_forever()
PY
        )
        wait_port 21
    fi
}

start_smtp() {
    if ! port_open 2525; then
        (setsid /usr/bin/python3 -m aiosmtpd -n -l 127.0.0.1:2525 -c aiosmtpd.handlers.Mailbox "$MAIL_DIR" \
            > "$SERVICES_DIR/smtp.log" 2>&1 &)
        wait_port 2525
    fi
}

start_mariadb
start_ftp
start_smtp
