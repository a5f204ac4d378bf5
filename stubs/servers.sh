#!/usr/bin/env bash
# Starts, in the background on 127.0.0.1, what WWIP talks to here:
# - the router stand-in: /tmp/wwip-router/Status.htm (first copied from stubs/Status.htm), served by
#   Python's http.server on port 8080;
# - the FTP server: Debian's python3-pyftpdlib on port 21, folder /tmp/wwip-ftp, user wwip, password wwip;
# - the SMTP server: Python's smtpd debugging server on port 25, each message printed to /tmp/wwip-smtp.log.
cd "$(dirname "$0")"
mkdir -p /tmp/wwip-router /tmp/wwip-ftp
[ -f /tmp/wwip-router/Status.htm ] || cp Status.htm /tmp/wwip-router/
nohup /usr/bin/python3 -m http.server 8080 --bind 127.0.0.1 --directory /tmp/wwip-router >/tmp/wwip-router.log 2>&1 &
nohup /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 21 -w -d /tmp/wwip-ftp -u wwip -P wwip >/tmp/wwip-ftp.log 2>&1 &
nohup /usr/bin/python3 -u -m smtpd -n -c DebuggingServer 127.0.0.1:25 >>/tmp/wwip-smtp.log 2>&1 &
sleep 2
