/*
 * Runs SmtpClient against live local test servers and checks which mail lands in each user's
 * Maildir. Client wires the send, receive and certificate events into per-test fields, which the
 * assertions then read as the command and reply log. Mail builds a message tagged with a fresh
 * marker, and Delivered finds it by that marker. Logon turns an InlineData label into a logon
 * object, or null when the label names none.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using DRADETEC.Net;
using DRADETEC.Writer;
using Xunit;
using static DRADETEC.Tests.TestServer;

namespace DRADETEC.Tests
{
	/// <summary>
	/// SmtpClient で Connect → SendMail → Close（scripts/mail-servers.sh のサーバーが相手）
	/// </summary>
	public class SmtpTests
	{
		/// <summary>
		/// Each command and reply line is logged here, and xUnit builds a new instance for every
		/// test, so both lists start empty each time.
		/// </summary>
		List<string> sent = new List<string>(), received = new List<string>();
		int certificateAsked;

		SmtpClient Client(int port, ISmtpLogon logon, AuthenticationProtocols protocol, bool acceptCertificate)
		{
			SmtpClient smtp = logon == null ? new SmtpClient(Host, port) : new SmtpClient(Host, port, logon);
			smtp.AuthenticationProtocol = protocol;
			smtp.MessageSend += (s, e) => sent.Add(e.Message);
			smtp.MessageReceive += (s, e) => received.Add(e.Message);
			// Counts how often validation is asked for; acceptCertificate false cancels the
			// handshake.
			smtp.CertificateValidation += (s, e) => { certificateAsked++; e.Cancel = !acceptCertificate; };
			return smtp;
		}

		static MailWriter Mail(string marker, params string[] to)
		{
			MailWriter mail = new MailWriter();
			mail.FromAddress = AliceAddress;
			mail.Headers.Add("From", AliceAddress);
			mail.Headers.Add("To", string.Join(", ", to));
			mail.Headers.Add("Subject", "test " + marker);
			mail.ToAddressList.AddRange(to);
			// A body line that starts with a dot checks that it arrives with its dot intact, as
			// the first test asserts on each delivered copy.
			mail.MainPart = new TextPart("first line\r\n.dot line " + marker + "\r\nlast line");
			return mail;
		}

		static ISmtpLogon Logon(string kind, string password)
		{
			switch (kind)
			{
				case "PLAIN": return new AuthPlain(Alice, password);
				case "LOGIN": return new AuthLogin(Alice, password);
				case "CRAM-MD5": return new AuthCramMd5(Alice, password);
				case "Auto": return new AuthAuto(Alice, password);
				// Unknown labels such as "certificate refused" give null, so Client uses the
				// constructor without a logon.
				default: return null;
			}
		}

		[Fact]
		public void SendsOneMailToTwoRecipients()
		{
			// Format "N" gives 32 hex digits without hyphens, unique per run, so Delivered ignores
			// mail left over from earlier runs.
			string marker = Guid.NewGuid().ToString("N");
			SmtpClient smtp = Client(Smtp, null, AuthenticationProtocols.None, true);

			Assert.True(smtp.Connect());
			// The test expects the client to take the 10 MiB limit the server announces.
			Assert.Equal(10 * 1024 * 1024, smtp.MaxMailSize);
			smtp.SendMail(Mail(marker, AliceAddress, BobAddress));
			smtp.Close();

			foreach (string user in new[] { Alice, Bob })
			{
				string delivered = Assert.Single(Delivered(user, marker));
				Assert.Contains("\r\n.dot line " + marker + "\r\n", delivered);
			}
			Assert.Contains(sent, m => m.StartsWith("EHLO "));
			Assert.Contains(sent, m => m.StartsWith("RCPT TO: <" + BobAddress + ">"));
			Assert.Contains(received, m => m.StartsWith("354"));
			Assert.StartsWith("QUIT", sent.Last());
			Assert.Equal(0, certificateAsked);
		}

		[Theory]
		[InlineData("PLAIN", AuthenticationProtocols.None, Smtp, "AUTH PLAIN")]
		[InlineData("LOGIN", AuthenticationProtocols.TLS, Smtp, "AUTH LOGIN")]
		[InlineData("CRAM-MD5", AuthenticationProtocols.SSL, Smtps, "AUTH CRAM-MD5")]
		[InlineData("Auto", AuthenticationProtocols.TryTLS, Smtp, "AUTH CRAM-MD5")]
		public void LogsOnAndSendsOverEachProtocol(string logon, AuthenticationProtocols protocol, int port, string auth)
		{
			string marker = Guid.NewGuid().ToString("N");
			SmtpClient smtp = Client(port, Logon(logon, AlicePassword), protocol, true);

			Assert.True(smtp.Connect());
			bool encrypted = protocol != AuthenticationProtocols.None;
			Assert.Equal(encrypted, smtp.IsEncrypted);
			// The certificate event is expected exactly once per encrypted connection and never on
			// plain text.
			Assert.Equal(encrypted ? 1 : 0, certificateAsked);
			// Only TLS and TryTLS upgrade through STARTTLS; SSL on the Smtps port is encrypted
			// from the start.
			Assert.Equal(encrypted && protocol != AuthenticationProtocols.SSL, sent.Contains("STARTTLS\r\n"));
			Assert.Contains(auth + "\r\n", sent);
			Assert.Contains(received, m => m.StartsWith("235"));
			smtp.SendMail(Mail(marker, BobAddress));
			smtp.Close();

			Assert.Single(Delivered(Bob, marker));
		}

		[Theory]
		[InlineData("PLAIN", Smtp, AuthenticationProtocols.None)]
		[InlineData("LOGIN", Smtp, AuthenticationProtocols.None)]
		[InlineData("CRAM-MD5", Smtp, AuthenticationProtocols.None)]
		[InlineData("certificate refused", Smtps, AuthenticationProtocols.SSL)]
		public void ConnectFailsAndCloses(string fault, int port, AuthenticationProtocols protocol)
		{
			SmtpClient smtp = Client(port, Logon(fault, "wrong"), protocol, false);

			Assert.False(smtp.Connect());
			if (protocol == AuthenticationProtocols.SSL)
			{
				Assert.Equal(1, certificateAsked);
				// The test expects no server reply to be logged.
				Assert.Empty(received);
			}
			else
			{
				// The 221 reply to QUIT is skipped, so the last reply before it must be the 535
				// logon refusal.
				Assert.StartsWith("535", received.Last(m => !m.StartsWith("221")));
				Assert.StartsWith("QUIT", sent.Last());
			}
		}

		[Fact]
		public void FailedMailIsResetAndNextMailGoesOut()
		{
			string marker = Guid.NewGuid().ToString("N");
			SmtpClient smtp = Client(Smtp, new AuthAuto(Alice, AlicePassword), AuthenticationProtocols.None, true);
			Assert.True(smtp.Connect());

			// 拒否されるあて先: 例外、RSET
			Assert.ThrowsAny<Exception>(() => smtp.SendMail(Mail(marker, AliceAddress, RefusedAddress)));
			// 250 replies, such as the one to RSET, are skipped to reach the 550 refusal of the
			// second recipient.
			Assert.StartsWith("550", received.Last(m => !m.StartsWith("250")));
			Assert.StartsWith("RSET", sent.Last());

			// EHLO SIZE を超えるメール: サーバーへは何も送らずに例外
			int count = sent.Count;
			MailWriter big = Mail(marker, BobAddress);
			// A body of MaxMailSize characters plus the headers exceeds the limit.
			big.MainPart = new TextPart(new string('x', smtp.MaxMailSize));
			Assert.ThrowsAny<Exception>(() => smtp.SendMail(big));
			// An unchanged count shows the oversize mail was refused before any command went out.
			Assert.Equal(count, sent.Count);

			// 同じ接続で次のメールは届く
			smtp.SendMail(Mail(marker, BobAddress));
			smtp.Close();
			// Alice gets nothing because the failed mail was reset after her recipient was
			// accepted.
			Assert.Empty(Delivered(Alice, marker));
			Assert.Single(Delivered(Bob, marker));
		}
	}
}
