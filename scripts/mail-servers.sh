#!/bin/bash
# Local mail servers for tries and tests, on 127.0.0.1 only. Run as root (CI does).
#
#   scripts/mail-servers.sh start   stop leftovers, empty the Maildirs, start both servers, wait for the ports
#   scripts/mail-servers.sh stop    stop both servers (the Maildirs stay for a look)
#   scripts/mail-servers.sh clean   empty the Maildirs (servers may keep running)
#
# SMTP (aiosmtpd, scripts/smtpd.py): 2525 plain + STARTTLS, 2465 SMTPS; AUTH PLAIN/LOGIN/CRAM-MD5,
#   not required, allowed without TLS; SIZE 10 MiB. Recipients are delivered by local part
#   (alice@anything -> alice); refused@localhost and any other unknown local part get 550 at RCPT TO.
# POP3 (dovecot): 2110 plain + STLS, 2995 POP3S; USER/PASS and APOP; UIDL = Maildir file name.
# Users: alice/alicepass (alice@localhost), bob/bobpass (bob@localhost).
# State in $MAILTEST_ROOT (default /tmp/mailtest): cert.pem/key.pem (self-signed, CN localhost, kept),
#   trust/<subject hash>.0 (cert.pem as a Mono trust store file, for .mono/new-certs/Trust),
#   maildir/<user>/{new,cur,tmp} (owned by user mail), smtpd.log, dovecot.log, passwd, dovecot.conf.
# Needs: python3-aiosmtpd (for /usr/bin/python3), dovecot-pop3d, openssl.
set -u
ROOT=${MAILTEST_ROOT:-/tmp/mailtest}
HERE=$(cd "$(dirname "$0")" && pwd)
USERS="alice:alicepass bob:bobpass"
PORTS="2525 2465 2110 2995"

port_open() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

stop() {
	if [ -f "$ROOT/smtpd.pid" ]; then
		pid=$(cat "$ROOT/smtpd.pid")
		grep -q smtpd.py "/proc/$pid/cmdline" 2>/dev/null && kill "$pid"
		rm -f "$ROOT/smtpd.pid"
	fi
	[ -f "$ROOT/dovecot/run/master.pid" ] && dovecot -c "$ROOT/dovecot.conf" stop 2>/dev/null
	for i in $(seq 50); do
		busy=0
		for p in $PORTS; do port_open "$p" && busy=1; done
		[ $busy = 0 ] && return 0
		sleep 0.2
	done
	echo "mail-servers: a port of $PORTS is still in use (another server, other MAILTEST_ROOT?)" >&2
	return 1
}

clean() {
	rm -rf "$ROOT/maildir"
	for u in $USERS; do mkdir -p "$ROOT/maildir/${u%%:*}/"{new,cur,tmp}; done
	chown -R mail:mail "$ROOT/maildir"
}

start() {
	/usr/bin/python3 -c 'import aiosmtpd' 2>/dev/null || { echo "mail-servers: apt-get install python3-aiosmtpd" >&2; return 1; }
	command -v dovecot >/dev/null || { echo "mail-servers: apt-get install dovecot-pop3d" >&2; return 1; }
	stop || return 1
	mkdir -p "$ROOT/dovecot/run" "$ROOT/dovecot/state"
	chmod 755 "$ROOT"
	[ -f "$ROOT/cert.pem" ] || openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj /CN=localhost \
		-addext "subjectAltName=DNS:localhost,IP:127.0.0.1" -keyout "$ROOT/key.pem" -out "$ROOT/cert.pem" 2>/dev/null
	mkdir -p "$ROOT/trust" && cp "$ROOT/cert.pem" "$ROOT/trust/$(openssl x509 -in "$ROOT/cert.pem" -noout -subject_hash).0"
	for u in $USERS; do echo "${u%%:*}:{PLAIN}${u#*:}::::::"; done >"$ROOT/passwd"
	clean
	cat >"$ROOT/dovecot.conf" <<-EOF
		protocols = pop3
		listen = 127.0.0.1
		base_dir = $ROOT/dovecot/run
		state_dir = $ROOT/dovecot/state
		log_path = $ROOT/dovecot.log
		auth_verbose = yes
		ssl = yes
		ssl_cert = <$ROOT/cert.pem
		ssl_key = <$ROOT/key.pem
		$([ -f /usr/share/dovecot/dh.pem ] && echo "ssl_dh = </usr/share/dovecot/dh.pem")
		disable_plaintext_auth = no
		auth_mechanisms = plain login apop
		passdb {
		  driver = passwd-file
		  args = $ROOT/passwd
		}
		userdb {
		  driver = static
		  args = uid=mail gid=mail home=$ROOT/maildir/%u
		}
		first_valid_uid = 1
		mail_location = maildir:$ROOT/maildir/%u
		pop3_uidl_format = %f
		service pop3-login {
		  inet_listener pop3 {
		    port = 2110
		  }
		  inet_listener pop3s {
		    port = 2995
		    ssl = yes
		  }
		}
	EOF
	: >"$ROOT/smtpd.log"
	: >"$ROOT/dovecot.log"
	setsid /usr/bin/python3 "$HERE/smtpd.py" "$ROOT" >>"$ROOT/smtpd.log" 2>&1 </dev/null &
	echo $! >"$ROOT/smtpd.pid"
	dovecot -c "$ROOT/dovecot.conf" >>"$ROOT/dovecot.log" 2>&1 </dev/null || { fail "dovecot did not start"; return 1; }
	left=$PORTS
	for i in $(seq 100); do
		for p in $left; do port_open "$p" && left=${left/$p/}; done
		[ -z "${left// /}" ] && { echo "mail-servers: up (SMTP 2525/2465, POP3 2110/2995, Maildirs in $ROOT/maildir)"; return 0; }
		sleep 0.2
	done
	fail "port(s) $(echo $left) did not come up within 20 s"
	return 1
}

fail() {
	echo "mail-servers: $1" >&2
	tail -n 20 "$ROOT/smtpd.log" "$ROOT/dovecot.log" >&2
	stop
}

case "${1:-}" in
	start | stop | clean) "$1" ;;
	*) echo "usage: $0 start|stop|clean" >&2; exit 2 ;;
esac
