#!/usr/bin/env bash
# The project's commands, run from anywhere:
#   ./dev.sh build   builds every project of Valrabex.slnx (net48, run under Mono)
#   ./dev.sh test    builds, loads Database/ into a fresh JALVIRIO_TEST and runs every test library
#                    under tests/ with xUnit's console runner
#   ./dev.sh db      starts MariaDB on loopback and loads Database/ into JALVIRIO when it is absent
#   ./dev.sh example runs CALRAZO's jobs (the CRM import into MailChimp, the directory user sync)
#                    against their stand-ins
#   ./dev.sh start   builds, readies the database, lays out the site in out/Web and serves it on
#                    http://127.0.0.1:8080/ (fastcgi-mono-server4 behind nginx); ./dev.sh stop ends it
#   ./dev.sh installer [/uninstall]
#                    builds, lays out the installer's folder in out/installer (the wizard, its config,
#                    ReadMe.txt, Database/ and the site as Web/) and starts it, under Xvfb when there
#                    is no display
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all

build() {
    dotnet build Valrabex.slnx -nologo -v q -clp:ErrorsOnly -nodeReuse:false -p:UseSharedCompilation=false
}

# MariaDB on loopback, with the console's login (see README, "The database").
start_db() {
    if ! mysqladmin ping >/dev/null 2>&1; then
        service mariadb start >/dev/null || service mysql start >/dev/null
    fi
    mysql -e "CREATE USER IF NOT EXISTS 'jalvirio'@'localhost' IDENTIFIED BY 'jalvirio';
              CREATE USER IF NOT EXISTS 'jalvirio'@'127.0.0.1' IDENTIFIED BY 'jalvirio';
              GRANT ALL ON \`JALVIRIO%\`.* TO 'jalvirio'@'localhost';
              GRANT ALL ON \`JALVIRIO%\`.* TO 'jalvirio'@'127.0.0.1';
              GRANT ALL ON \`SplendidCRM%\`.* TO 'jalvirio'@'localhost';
              GRANT ALL ON \`SplendidCRM%\`.* TO 'jalvirio'@'127.0.0.1';"
}

# Loads the scripts of Database/ into a new database; each script runs as one batch.
load_db() {
    mysql -e "CREATE DATABASE \`$1\`"
    local script
    for script in "Database/INITIAL_INSTALLTION_ONLY/1- Tables.sql" "Database/INITIAL_INSTALLTION_ONLY/2 - ConsoleData.sql" \
                  "Database/3 - SQL Code.sql" "Database/jrCreateDataDictionary.sql"; do
        mysql --delimiter='$$$$' "$1" < "$script"
    done
}

# The CRM's stand-in database (stubs/CRM), made anew.
load_crm() {
    mysql -e "DROP DATABASE IF EXISTS \`$1\`; CREATE DATABASE \`$1\`"
    mysql --delimiter='$$$$' "$1" < stubs/CRM/SplendidCRM.sql
}

# README's example of CALRAZO's jobs: the CRM import into the MailChimp stand-in, then the
# directory user sync, on a fresh JALVIRIO_EXAMPLE whose company has its AD link on.
run_example() {
    start_db
    load_crm SplendidCRM
    mysql -e "DROP DATABASE IF EXISTS JALVIRIO_EXAMPLE"
    load_db JALVIRIO_EXAMPLE
    mysql JALVIRIO_EXAMPLE -e "UPDATE Company SET EnableADLink = TRUE WHERE CID = 1"
    mono stubs/MailChimp/bin/Debug/MailChimpStandIn.exe 8099 YOUR_MAILCHIMP_ACCOUNT_ID "Valrabex Systems Inc." \
        b3eba9b041 b137346ebc 1513d7ca29 8cd4a2a16e > /dev/null &
    local mailchimp=$! list
    sleep 2
    mono examples/CalrazoJobs/bin/Debug/CalrazoJobs.exe import
    # A lead that has become an account leaves the lead list at the next import.
    mysql SplendidCRM -e "UPDATE Leads SET KIND = 'Account' WHERE EMAIL1 = 'ann.lee@prospect.test'"
    mono examples/CalrazoJobs/bin/Debug/CalrazoJobs.exe import
    for list in b3eba9b041 b137346ebc 1513d7ca29 8cd4a2a16e; do
        echo "MailChimp list $list: $(curl -s http://127.0.0.1:8099/3.0/lists/$list/members | grep -o '"email_address": "[^"]*"' | cut -d'"' -f4 | tr '\n' ' ')"
    done
    kill $mailchimp
    mono examples/CalrazoJobs/bin/Debug/CalrazoJobs.exe adsync JALVIRIOConsoleLicense.xml ConsoleSite/Site/Web.config || true
}

ensure_db() {
    start_db
    mysql -e "USE \`$1\`" 2>/dev/null || load_db "$1"
}

run_tests() {
    start_db
    mysql -e "DROP DATABASE IF EXISTS JALVIRIO_TEST; DROP DATABASE IF EXISTS JALVIRIO_EXAMPLE"
    load_db JALVIRIO_TEST
    load_db JALVIRIO_EXAMPLE
    load_crm SplendidCRM_TEST
    # The site's tests talk to their own instance over HTTP.
    instance test
    lay_out_site
    start_site >/dev/null
    export SITE_URL="http://127.0.0.1:$PORT/" MAIL_DIR="$PWD/$OUT/mail"

    # The installer's wizard is a form: its tests need a display, and a SQL Server stand-in.
    mkdir -p out/test/sqlserver
    export SQLSERVER_STORE=$PWD/out/test/sqlserver
    start_sql_server 14331 "$SQLSERVER_STORE"
    rm -rf out/test/registry
    windows_registry "$PWD/out/test/registry"
    local xvfb=""
    if [ -z "${DISPLAY:-}" ]; then
        Xvfb :97 -screen 0 1024x768x24 >/dev/null 2>&1 & xvfb=$!; export DISPLAY=:97
        # The display is there once its socket is; a first start on a new machine can take seconds.
        for _ in $(seq 100); do [ -S /tmp/.X11-unix/X97 ] && break; sleep 0.2; done
    fi
    # The wizard installs from the folder of the program that runs it, so the runner runs from a
    # laid-out installer package, and the installer's tests in the runner's own application domain.
    lay_out_installer out/test/installer
    cp ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/* out/test/installer/
    local runner=out/test/installer/xunit.console.exe
    local log=$(mktemp)
    local status=0
    mono "$runner" $(ls tests/*/bin/Debug/*.Tests.dll | grep -v ConsoleInstall) -nocolor 2>&1 | tee "$log" || status=$?
    mono "$runner" tests/ConsoleInstall.Tests/bin/Debug/ConsoleInstall.Tests.dll -noappdomain -nocolor 2>&1 | tee -a "$log" || status=$?
    # One closing line that any reader of the log understands.
    awk '/Total: +[0-9]+, Errors:/ { gsub(/[^0-9 ]/, " "); split($0, n, " +"); t += n[2]; e += n[3]; f += n[4]; s += n[5] }
         END { print t - e - f - s " passed, " e + f " failed, " s " skipped" }' "$log"
    rm -f "$log"
    [ -n "$xvfb" ] && kill $xvfb
    pkill -f "SqlServerStandIn.exe 14331" || true
    stop_site
    return $status
}

# A served instance of the site: out/ for ./dev.sh start, out/test/ for the tests, each with its
# own port, mail port and database.
instance() {
    if [ "$1" = test ]; then OUT=out/test PORT=8180 MAILPORT=2625 DB=JALVIRIO_TEST
    else OUT=out PORT=${PORT:-8080} MAILPORT=2525 DB=JALVIRIO; fi
    SITE=$OUT/Web
}

# The site folder: ConsoleSite/Site (Web.config and the markup, each file at its virtual path),
# bin/, and a .compiled file that joins each compiled page class (namespace ASP) to the
# virtual path its constructor names.
lay_out_site() {
    rm -rf "$SITE"
    mkdir -p "$SITE/bin"
    cp ConsoleSite/bin/Debug/*.dll "$SITE/bin/"
    cp -r ConsoleSite/Site/. "$SITE/"
    sed -i "s/database=JALVIRIO;/database=$DB;/; s/port=\"2525\"/port=\"$MAILPORT\"/" "$SITE/Web.config"
    cp ConsoleSite/ReadMe.txt "$OUT/"
    local assembly type path
    for assembly in JALVIRIOConsole JALVIRIOConsole.Web; do
    for type in $(ikdasm "$SITE/bin/$assembly.dll" | sed -n 's/^\.class .* ASP\.\([A-Za-z0-9_]*\)\( .*\)\?$/\1/p'); do
        path=$(grep -rliE --include=*.vb --include=*.cs "Class $type\b" ConsoleSite/ASP ConsoleSite.Web/ASP | xargs grep -ho 'AppRelativeVirtualPath = "~/[^"]*"' | head -1 | sed 's/.*"~\(.*\)"/\1/')
        [ -n "$path" ] || continue
        # The folder builder's compiled class takes its controls from its markup, compiled at run time.
        [ "$type" = usercontrols_folder_builder_ascx ] && continue
        printf '<?xml version="1.0" encoding="utf-8"?>\n<preserve resultType="3" virtualPath="%s" hash="1" filehash="1" flags="110000" assembly="%s" type="ASP.%s" />\n' \
            "$path" "$assembly" "$type" > "$SITE/bin/$type.compiled"
        # The build manager looks for the file before it takes the compiled class.
        [ -e "$SITE$path" ] || { mkdir -p "$(dirname "$SITE$path")"; echo "This is a marker file: the page is precompiled into bin/." > "$SITE$path"; }
    done
    done
}

# The installer's folder as its package ships it: the wizard and its config (Service/ holds the
# service's), ReadMe.txt, Database/ and the site as Web/.
lay_out_installer() {
    rm -rf "$1"
    mkdir -p "$1"
    cp -r ConsoleInstall/bin/Debug/. "$1/"
    cp ConsoleSite/ReadMe.txt "$1/"
    cp -r Database "$1/"
    OUT=$1 SITE=$1/Web DB=JALVIRIO MAILPORT=2525 lay_out_site
}

# The wizard, from its package. The Windows hosts that it drives are stand-ins (stubs/) that keep
# their state in out/installer-hosts: IIS's sites and pools (iis-sites.xml), the services
# (services.txt), SQL Server's databases (databases.txt), which the SQL Server stand-in serves on
# 127.0.0.1,14330 while the wizard runs, and the registry (registry/).
run_installer() {
    local package=out/installer hosts=$PWD/out/installer-hosts
    lay_out_installer $package
    mkdir -p "$hosts"
    export WEBADMIN_STORE=$hosts SERVICES_STORE=$hosts SQLSERVER_STORE=$hosts
    windows_registry "$hosts/registry"
    start_sql_server 14330 "$hosts"
    local status=0
    if [ -z "${DISPLAY:-}" ]; then
        xvfb-run -a -s "-screen 0 1024x768x24" mono "$package/ConsoleInstall.exe" "$@" || status=$?
    else
        mono "$package/ConsoleInstall.exe" "$@" || status=$?
    fi
    pkill -f "SqlServerStandIn.exe 14330" || true
    return $status
}

# Mono's registry in its own folder, with the key that every Windows has and the wizard reads:
# Windows Installer's list of products (HKEY_CLASSES_ROOT\Installer\Products), empty.
windows_registry() {
    export MONO_REGISTRY_PATH=$1
    mkdir -p "$1/ClassesRoot/installer/products"
}

# The SQL Server stand-in on a loopback port, with its store folder.
start_sql_server() {
    pkill -f "SqlServerStandIn.exe $1" || true
    nohup mono stubs/SqlServer/bin/Debug/SqlServerStandIn.exe "$1" "$2" > "$2/sqlserver.log" 2>&1 &
    sleep 1
}

stop_site() {
    [ -f "$OUT/nginx.pid" ] && nginx -c "$PWD/$OUT/nginx.conf" -s stop 2>/dev/null || true
    pkill -f "fastcgi-mono-server4.exe /applications=/:$PWD/$SITE/" 2>/dev/null || true
    pkill -f "MailStandIn.exe $MAILPORT" 2>/dev/null || true
    sleep 1
}

start_site() {
    stop_site
    mkdir -p "$OUT/nginx"
    cat > "$OUT/nginx.conf" <<CONF
worker_processes 1;
pid $PWD/$OUT/nginx.pid;
error_log $PWD/$OUT/nginx/error.log;
events { worker_connections 64; }
http {
    access_log $PWD/$OUT/nginx/access.log;
    client_body_temp_path $PWD/$OUT/nginx/body;
    fastcgi_temp_path $PWD/$OUT/nginx/fastcgi;
    proxy_temp_path $PWD/$OUT/nginx/proxy;
    uwsgi_temp_path $PWD/$OUT/nginx/uwsgi;
    scgi_temp_path $PWD/$OUT/nginx/scgi;
    client_max_body_size 50m;
    charset utf-8;
    server {
        listen 127.0.0.1:$PORT;
        location = / { return 302 /index.aspx; }
        # The newer skin links to addresses without .aspx (/login, /app, /app/settings/): each is
        # sent on to its .aspx, or to index.aspx in its folder, as the pages' rights table names them.
        root $PWD/$SITE;
        location ~ ^/(login|app|support)(/[^.]*)?\$ {
            if (-f \$document_root\$uri.aspx) { rewrite ^(.*?)/?\$ \$1.aspx redirect; }
            rewrite ^(.*?)/?\$ \$1/index.aspx redirect;
        }
        location / {
            fastcgi_pass 127.0.0.1:$((PORT + 1000));
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME $PWD/$SITE\$fastcgi_script_name;
        }
    }
}
CONF
    # The mail the console sends lands in $OUT/mail (stubs/Mail).
    nohup mono stubs/Mail/bin/Debug/MailStandIn.exe $MAILPORT "$PWD/$OUT/mail" > "$OUT/mail.log" 2>&1 &
    # Relative data paths (the first data's company and user folders) land under $OUT.
    mkdir -p "$OUT/MPR" "$OUT/RFFiles/Server"
    local root=$PWD
    (cd "$OUT" && nohup fastcgi-mono-server4 /applications=/:$root/$SITE/ /socket=tcp:127.0.0.1:$((PORT + 1000)) > fastcgi.log 2>&1 &)
    nginx -c "$PWD/$OUT/nginx.conf"
    # The first request compiles the markup; the site is up once it answers.
    local i
    for i in $(seq 1 60); do
        [ "$(curl -s -o /dev/null -w '%{http_code}' -m 60 "http://127.0.0.1:$PORT/index.aspx")" = 200 ] && break
        sleep 1
    done
    echo "The console is served on http://127.0.0.1:$PORT/ (mail it sends: $OUT/mail)"
}

instance web
case "${1:-build}" in
    build) build ;;
    test) build && run_tests ;;
    db) ensure_db JALVIRIO ;;
    start) build && ensure_db JALVIRIO && lay_out_site && start_site ;;
    stop) stop_site ;;
    installer) build && run_installer "${@:2}" ;;
    example) build && run_example ;;
    *) echo "usage: $0 build|test|db|start|stop|example|installer" >&2; exit 2 ;;
esac
