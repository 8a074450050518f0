#!/bin/bash
# Cria (ou recria do zero) todos os bancos do programa num MariaDB local:
#   nss, vida, vida_<empresa> (norte, sul) e os bancos dos outros sistemas (stubs/db/):
#   contabil, ctb, imob, almox.
# Também: sobe o MariaDB se estiver parado, ajusta o sql_mode, cria o usuário vida/vida e
# registra no unixODBC o driver "MySQL ODBC 3.51 Driver" (o nome que o programa usa).
#
# Uso: db/load.sh [--host H] [--port P] [--user U] [--password S]
#   ou as variáveis DB_HOST, DB_PORT, DB_USER, DB_PASSWORD.
# Sem usuário e rodando como root, entra como root pelo socket unix (pode criar usuário e
# mudar variáveis globais); com usuário, conecta por TCP em DB_HOST:DB_PORT.
# DB_EMPRESAS escolhe as empresas (padrão "norte sul"; cada uma tem db/empresa_<nome>.sql).
# Pode ser rodado quantas vezes quiser: cada execução apaga e recria os bancos.
set -euo pipefail

AQUI="$(cd "$(dirname "$0")" && pwd)"
RAIZ="$(dirname "$AQUI")"
STUBS="$RAIZ/stubs/db"

DB_HOST="${DB_HOST:-127.0.0.1}"
DB_PORT="${DB_PORT:-3306}"
DB_USER="${DB_USER:-}"
DB_PASSWORD="${DB_PASSWORD:-}"
DB_EMPRESAS="${DB_EMPRESAS:-norte sul}"
APP_USER="vida"
APP_PASSWORD="vida"
ODBC_DRIVER="MySQL ODBC 3.51 Driver"
SQL_MODE="NO_ENGINE_SUBSTITUTION"

while [ $# -gt 0 ]; do
    case "$1" in
        --host) DB_HOST="$2"; shift 2 ;;
        --port) DB_PORT="$2"; shift 2 ;;
        --user) DB_USER="$2"; shift 2 ;;
        --password) DB_PASSWORD="$2"; shift 2 ;;
        -h|--help) sed -n '2,13p' "$0"; exit 0 ;;
        *) echo "load.sh: opção desconhecida: $1" >&2; exit 2 ;;
    esac
done

msg() { echo "load.sh: $*"; }
falha() { echo "load.sh: ERRO: $*" >&2; exit 1; }

SOU_ROOT=0
[ "$(id -u)" = "0" ] && SOU_ROOT=1

# Como root sem usuário: socket unix (root@localhost usa unix_socket no Debian).
VIA_SOCKET=0
if [ -z "$DB_USER" ] && [ "$SOU_ROOT" = "1" ]; then
    VIA_SOCKET=1
    CLI=(mariadb --user=root --default-character-set=utf8mb4)
    ADMIN=(mariadb-admin --user=root)
else
    [ -n "$DB_USER" ] || DB_USER="$APP_USER"
    [ -n "$DB_PASSWORD" ] || [ "$DB_USER" != "$APP_USER" ] || DB_PASSWORD="$APP_PASSWORD"
    CLI=(mariadb --protocol=TCP --host="$DB_HOST" --port="$DB_PORT" --user="$DB_USER"
         --password="$DB_PASSWORD" --default-character-set=utf8mb4)
    ADMIN=(mariadb-admin --protocol=TCP --host="$DB_HOST" --port="$DB_PORT" --user="$DB_USER"
           --password="$DB_PASSWORD")
fi

sql() { "${CLI[@]}" --batch --skip-column-names -e "$1"; }

# ------------------------------------------------------------------ configuração do servidor
if [ "$SOU_ROOT" = "1" ] && [ -d /etc/mysql/mariadb.conf.d ]; then
    if ! cmp -s "$AQUI/mariadb-vida.cnf" /etc/mysql/mariadb.conf.d/99-vida.cnf; then
        cp "$AQUI/mariadb-vida.cnf" /etc/mysql/mariadb.conf.d/99-vida.cnf
        msg "configuração copiada para /etc/mysql/mariadb.conf.d/99-vida.cnf"
    fi
fi

# ------------------------------------------------------------------ MariaDB no ar
servidor_no_ar() { "${ADMIN[@]}" --silent ping >/dev/null 2>&1; }

if ! servidor_no_ar; then
    [ "$SOU_ROOT" = "1" ] || falha "MariaDB não responde em $DB_HOST:$DB_PORT (e só root pode iniciá-lo)"
    [ "$VIA_SOCKET" = "1" ] || { [ "$DB_PORT" = "3306" ] && [[ "$DB_HOST" =~ ^(127\.0\.0\.1|localhost)$ ]]; } \
        || falha "MariaDB não responde em $DB_HOST:$DB_PORT"
    msg "iniciando o MariaDB..."
    if [ ! -d /var/lib/mysql/mysql ]; then
        mariadb-install-db --user=mysql --datadir=/var/lib/mysql >/dev/null
    fi
    mkdir -p /run/mysqld
    chown mysql:mysql /run/mysqld
    if ! service mariadb start >/dev/null 2>&1; then
        # Sem serviço (contêiner sem init): sobe direto, em segundo plano.
        nohup mysqld_safe >/dev/null 2>&1 &
    fi
    for _ in $(seq 1 60); do
        servidor_no_ar && break
        sleep 1
    done
    servidor_no_ar || falha "o MariaDB não subiu em 60 s"
fi
msg "MariaDB no ar ($(sql 'SELECT VERSION()'))"

# ------------------------------------------------------------------ driver ODBC
if ! odbcinst -q -d -n "$ODBC_DRIVER" >/dev/null 2>&1; then
    LIB="$(dpkg -L odbc-mariadb 2>/dev/null | grep '/libmaodbc\.so$' | head -n 1 || true)"
    [ -n "$LIB" ] || LIB="$(find /usr/lib -name libmaodbc.so 2>/dev/null | head -n 1 || true)"
    if [ -z "$LIB" ]; then
        msg "AVISO: libmaodbc.so não encontrada (pacote odbc-mariadb); driver ODBC não registrado"
    elif [ -w /etc/odbcinst.ini ] || [ "$SOU_ROOT" = "1" ]; then
        MODELO="$(mktemp)"
        printf '[%s]\nDescription=MariaDB Connector/ODBC (nome usado pelo programa)\nDriver=%s\nThreading=0\n' \
            "$ODBC_DRIVER" "$LIB" > "$MODELO"
        odbcinst -i -d -f "$MODELO" >/dev/null
        rm -f "$MODELO"
        msg "driver ODBC \"$ODBC_DRIVER\" registrado ($LIB)"
    else
        msg "AVISO: sem permissão para registrar o driver ODBC em /etc/odbcinst.ini"
    fi
fi

# O driver ODBC converte os textos pelo locale do processo; o programa roda com
# LANG=pt_BR.UTF-8 e, se esse locale não existir, os acentos chegam como '?'.
if [ "$SOU_ROOT" = "1" ] && ! locale -a 2>/dev/null | grep -qix 'pt_BR\.utf-\?8'; then
    if localedef -i pt_BR -f UTF-8 pt_BR.UTF-8 2>/dev/null; then
        msg "locale pt_BR.UTF-8 gerado"
    else
        msg "AVISO: não foi possível gerar o locale pt_BR.UTF-8 (pacote locales)"
    fi
fi

# ------------------------------------------------------------------ usuário e sql_mode
# Só se faltar; precisa de privilégio de administrador (root pelo socket já tem).
if [ "$(sql "SELECT COUNT(*) FROM mysql.user WHERE user = '$APP_USER'" 2>/dev/null || echo 0)" -lt 3 ] &&
   ! sql "CREATE USER IF NOT EXISTS '$APP_USER'@'localhost' IDENTIFIED BY '$APP_PASSWORD';
         CREATE USER IF NOT EXISTS '$APP_USER'@'127.0.0.1' IDENTIFIED BY '$APP_PASSWORD';
         CREATE USER IF NOT EXISTS '$APP_USER'@'%' IDENTIFIED BY '$APP_PASSWORD';
         GRANT ALL PRIVILEGES ON *.* TO '$APP_USER'@'localhost';
         GRANT ALL PRIVILEGES ON *.* TO '$APP_USER'@'127.0.0.1';
         GRANT ALL PRIVILEGES ON *.* TO '$APP_USER'@'%';" 2>/dev/null; then
    msg "AVISO: sem privilégio para criar o usuário $APP_USER/$APP_PASSWORD"
fi
# Vale para as conexões abertas daqui em diante (o .cnf acima vale a partir do próximo início).
sql "SET GLOBAL sql_mode = '$SQL_MODE'" 2>/dev/null \
    || msg "AVISO: sem privilégio para SET GLOBAL sql_mode; valendo: $(sql 'SELECT @@GLOBAL.sql_mode')"

# ------------------------------------------------------------------ bancos
criar() {  # criar <banco> <arquivo.sql>...
    local banco="$1"; shift
    sql "CREATE DATABASE \`$banco\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci"
    for arq in "$@"; do
        [ -f "$arq" ] || falha "arquivo não encontrado: $arq"
        "${CLI[@]}" --database="$banco" < "$arq" || falha "erro ao aplicar $arq em $banco"
    done
}

# Apaga os bancos do programa, inclusive empresas vida_* de execuções anteriores.
for banco in nss vida contabil ctb imob almox $(sql "SELECT schema_name FROM information_schema.schemata WHERE schema_name LIKE 'vida\\_%'"); do
    sql "DROP DATABASE IF EXISTS \`$banco\`"
done

criar nss "$AQUI/nss.sql"
criar vida "$AQUI/vida.sql"
for emp in $DB_EMPRESAS; do
    criar "vida_$emp" "$AQUI/empresa.sql" "$AQUI/empresa_seed.sql" "$AQUI/empresa_$emp.sql"
done
criar contabil "$STUBS/contabil.sql"
criar ctb "$STUBS/ctb.sql"
criar imob "$STUBS/imob.sql"
criar almox "$STUBS/almox.sql"

msg "bancos criados: nss vida $(for e in $DB_EMPRESAS; do printf 'vida_%s ' "$e"; done)contabil ctb imob almox"
