"""Local SMTP server for tries and tests; started by scripts/mail-servers.sh (see there).

Run with Debian's /usr/bin/python3 (python3-aiosmtpd):  smtpd.py ROOT
Users come from ROOT/passwd (dovecot passwd-file, "user:{PLAIN}password::::::").
Port 2525: plain, STARTTLS offered; port 2465: TLS on connect. Both: AUTH PLAIN, LOGIN,
CRAM-MD5 (not required, allowed without TLS), SIZE 10 MiB. RCPT TO whose local part is not a
user (e.g. refused@localhost) gets 550. Each mail goes, as received, into ROOT/maildir/<user>/new,
owned by the mail user so dovecot can delete it.
"""
import asyncio, hmac, logging, os, pwd, ssl, sys, time, uuid
from aiosmtpd.smtp import SMTP, AuthResult, LoginPassword, MISSING

ROOT = sys.argv[1]
USERS = dict(line.replace("{PLAIN}", "").split(":")[:2] for line in open(os.path.join(ROOT, "passwd")) if ":" in line)
MAIL = pwd.getpwnam("mail")


def authenticator(server, session, envelope, mechanism, data):
    ok = USERS.get(data.login.decode(errors="replace")) == data.password.decode(errors="replace")
    return AuthResult(success=ok, handled=False, auth_data=data)


def deliver(user, data):
    box = os.path.join(ROOT, "maildir", user)
    for sub in ("", "tmp", "new", "cur"):
        path = os.path.join(box, sub)
        if not os.path.isdir(path):
            os.makedirs(path)
            os.chown(path, MAIL.pw_uid, MAIL.pw_gid)
    name = "%d.%s.localhost" % (time.time(), uuid.uuid4().hex)
    tmp = os.path.join(box, "tmp", name)
    with open(tmp, "wb") as f:
        f.write(data)
    os.chown(tmp, MAIL.pw_uid, MAIL.pw_gid)
    os.rename(tmp, os.path.join(box, "new", name))
    return name


class Handler:
    async def handle_RCPT(self, server, session, envelope, address, rcpt_options):
        if address.split("@")[0].lower() not in USERS:
            return "550 5.1.1 <%s>: recipient refused" % address
        envelope.rcpt_tos.append(address)
        return "250 OK"

    async def handle_DATA(self, server, session, envelope):
        users = sorted({a.split("@")[0].lower() for a in envelope.rcpt_tos})
        names = [deliver(u, envelope.original_content) for u in users]
        logging.info("mail from %s, %d bytes -> %s", envelope.mail_from, len(envelope.original_content),
                     ", ".join("%s/new/%s" % p for p in zip(users, names)))
        return "250 OK"

    async def auth_CRAM__MD5(self, server, args):
        challenge = ("<%s.%d@localhost>" % (uuid.uuid4().hex, time.time())).encode()
        answer = await server.challenge_auth(challenge)
        if answer is MISSING:
            return AuthResult(success=False, handled=True)
        login, _, digest = answer.decode(errors="replace").partition(" ")
        password = USERS.get(login)
        ok = password is not None and hmac.compare_digest(
            hmac.new(password.encode(), challenge, "md5").hexdigest(), digest.strip().lower())
        return AuthResult(success=ok, handled=False, auth_data=LoginPassword(login.encode(), b""))


def main():
    logging.basicConfig(level=logging.INFO, format="%(asctime)s %(name)s %(message)s")
    ctx = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
    ctx.load_cert_chain(os.path.join(ROOT, "cert.pem"), os.path.join(ROOT, "key.pem"))
    handler = Handler()

    def smtp(tls_context=None):
        return lambda: SMTP(handler, hostname="localhost", tls_context=tls_context, data_size_limit=10 * 1024 * 1024,
                            authenticator=authenticator, auth_require_tls=False)

    loop = asyncio.new_event_loop()
    loop.run_until_complete(loop.create_server(smtp(ctx), "127.0.0.1", 2525))
    loop.run_until_complete(loop.create_server(smtp(), "127.0.0.1", 2465, ssl=ctx))
    logging.info("listening on 127.0.0.1:2525 (STARTTLS) and 127.0.0.1:2465 (SSL)")
    loop.run_forever()


main()
