#!/usr/bin/env bash
# Loads the program's database into a running MariaDB, the stand-in for SQL Server (stubs/SqlServerStandIn).
# It starts nothing: run it after MariaDB is up, as a user that the `mariadb` client lets in as root
# (the system root over the local socket), or set MARIADB="mariadb -uroot -pSECRET".
# It (re)creates the database BIMASAKTI, the app user bimasakti@127.0.0.1, grants the user that database
# and the scratch database BIMASAKTI_TEST of the stand-in's tests, then loads db/NN_name.sql in name order:
#   00-19 schema (tables, and each user table type RDT_X as a plain empty table RDT_X),
#   20-79 procedures and functions (RSP_*, RFT_*, RFN_*), 80-99 seed rows.
# Conventions of the stand-in for those files (MariaDB SQL; files with bodies use DELIMITER //):
#  - Table names keep the code's case (R_Connection, GSM_DEPARTMENT); flags L* are TINYINT(1), so they read as Boolean.
#  - A procedure with OUTPUT parameters declares them OUT/INOUT in the same order; EXEC p a, @x OUTPUT becomes CALL p(a, @x).
#  - A table-valued function RFT_X(args) is a procedure RFT_X(args) that ends with the rows in a temporary table
#    named RFT_X (DROP TEMPORARY TABLE IF EXISTS RFT_X; CREATE TEMPORARY TABLE RFT_X AS SELECT ...).
#  - A user table type RDT_X is the empty table RDT_X; a table variable of it is the temporary table `#RDT_X`.
#    The procedure parameter for it is VARCHAR(64) (it receives '#RDT_X'), and the procedure reads `#RDT_X`.
#  - A session temp table #t is `#t` (backquoted), e.g. a procedure reporting errors inserts into `#__SP_ERR_Table`.
#  - Scalar functions RFN_* are stored functions; dbo. prefixes are dropped by the stand-in.
set -euo pipefail
DB_NAME="${DB_NAME:-BIMASAKTI}"
DB_USER="${DB_USER:-bimasakti}"
DB_PASSWORD="${DB_PASSWORD:-bimasakti_local}"
MARIADB="${MARIADB:-mariadb}"
cd "$(dirname "$0")"

$MARIADB <<SQL
DROP DATABASE IF EXISTS \`$DB_NAME\`;
CREATE DATABASE \`$DB_NAME\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE USER IF NOT EXISTS '$DB_USER'@'127.0.0.1' IDENTIFIED BY '$DB_PASSWORD';
ALTER USER '$DB_USER'@'127.0.0.1' IDENTIFIED BY '$DB_PASSWORD';
GRANT ALL PRIVILEGES ON \`$DB_NAME\`.* TO '$DB_USER'@'127.0.0.1';
GRANT ALL PRIVILEGES ON \`${DB_NAME}_TEST\`.* TO '$DB_USER'@'127.0.0.1';
FLUSH PRIVILEGES;
SQL

for f in [0-9]*.sql; do
    [ -e "$f" ] || continue
    echo "load.sh: $f"
    $MARIADB --default-character-set=utf8mb4 "$DB_NAME" < "$f"
done
echo "load.sh: database $DB_NAME loaded"
