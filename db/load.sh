#!/usr/bin/env bash
# Loads the schema and the sample ward into the local MariaDB and makes the program's user (App.config).
set -euo pipefail
cd "$(dirname "$0")"
mysql < schema.sql
mysql < sample.sql
mysql -e "CREATE USER IF NOT EXISTS 'fentadex'@'localhost' IDENTIFIED BY 'fentadex';
          CREATE USER IF NOT EXISTS 'fentadex'@'127.0.0.1' IDENTIFIED BY 'fentadex';
          GRANT ALL ON *.* TO 'fentadex'@'localhost'; GRANT ALL ON *.* TO 'fentadex'@'127.0.0.1';"
