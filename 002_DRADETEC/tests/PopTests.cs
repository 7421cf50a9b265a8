/*
 * Integration tests that run PopClient, and SmtpClient with PopBeforeSMTP, against the servers
 * described by TestServer, plus one fake POP server on loopback. Mail is either placed directly in
 * a user's Maildir or sent by SMTP, then listed, fetched, deleted or reset over POP, and the files
 * on disk show what the server did. The sent and received lists record every MessageSend and
 * MessageReceive event, and AssertDirections checks what they contain. Slow paths are wrapped in
 * Within, so a hang fails the test instead of blocking the run.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using DRADETEC.Net;
using MailReader = DRADETEC.Reader.MailReader;
using DRADETEC.Writer;
using Xunit;
using static DRADETEC.Tests.TestServer;

namespace DRADETEC.Tests
{
	/// <summary>
	/// PopClient で受信、PopBeforeSMTP（scripts/mail-servers.sh のサーバーが相手）
	/// </summary>
	public class PopTests
	{
		/// <summary>
		/// Guarded by locks because events can arrive from background threads during async loads
		/// and keep-alive.
		/// </summary>
		List<MessageArgs> sent = new List<MessageArgs>(), received = new List<MessageArgs>();
		int certificateAsked;

		/// <summary>
		/// Takes a snapshot under the lock, so callers can search it while more messages are still
		/// being added.
		/// </summary>
		string[] Sent { get { lock (sent) return sent.Select(m => m.Message).ToArray(); } }

		PopClient Client(IPopLogon logon, int port, AuthenticationProtocols protocol, bool acceptCertificate)
		{
			PopClient pop = new PopClient(logon, Host, port);
			pop.AuthenticationProtocol = protocol;
			pop.MessageSend += (s, e) => { lock (sent) sent.Add(e); };
			pop.MessageReceive += (s, e) => { lock (received) received.Add(e); };
			// Counts each certificate prompt and rejects the certificate unless acceptCertificate
			// is true.
			pop.CertificateValidation += (s, e) => { certificateAsked++; e.Cancel = !acceptCertificate; };
			return pop;
		}

		/// <summary>送信イベントはコマンド行だけ、受信イベントはサーバーの応答だけ</summary>
		void AssertDirections()
		{
			// A sent message must be exactly one command line with a verb from this list, ending
			// in CRLF. A received message must never look like one, which catches replies and
			// commands reported on the wrong event.
			const string command = "^(USER|PASS|APOP|CAPA|STLS|LIST|UIDL|TOP|RETR|DELE|RSET|NOOP|QUIT)\\b[^\\r\\n]*\\r\\n$";
			lock (sent) Assert.All(sent, m => { Assert.Equal(MessageTypes.Send, m.Type); Assert.Matches(command, m.Message); });
			lock (received) Assert.All(received, m => { Assert.Equal(MessageTypes.Receive, m.Type); Assert.DoesNotMatch(command, m.Message); });
		}

		static void Within(int seconds, Action action)
		{
			// If the action has not finished in time, the assertion fails with "hangs"; the task
			// itself is not cancelled.
			Assert.True(Task.Run(action).Wait(TimeSpan.FromSeconds(seconds)), "hangs");
		}

		/// <summary>Maildir の new/ にメールを置き、UIDL（= ファイル名）を返す</summary>
		static string Put(string user, string marker, out byte[] data)
		{
			// The UID is the Unix time in seconds, the marker and .localhost. The body has a line
			// starting with '.' and a 30000-byte line, to exercise dot handling and long lines on
			// RETR.
			string uid = DateTimeOffset.UtcNow.ToUnixTimeSeconds() + "." + marker + ".localhost";
			data = Encoding.ASCII.GetBytes("From: " + AliceAddress + "\r\nTo: " + user + "@localhost\r\nSubject: pop " + marker
				+ "\r\n\r\nfirst line\r\n.dot line\r\n" + new string('x', 30000) + "\r\nlast line " + marker + "\r\n");
			string dir = Path.Combine(Root, "maildir", user);
			// The file is written to tmp and then moved into new, so the server never lists a
			// half-written file.
			File.WriteAllBytes(Path.Combine(dir, "tmp", uid), data);
			File.Move(Path.Combine(dir, "tmp", uid), Path.Combine(dir, "new", uid));
			return uid;
		}

		/// <summary>marker を含むメールのファイル（他の POP セッションが new/ から cur/ へ移している最中なら読み直す）</summary>
		static string[] Files(string user, string marker)
		{
			// Retries after an IOException up to five times with 100 ms pauses. On the sixth
			// failure (i = 5) the filter is false and the exception propagates.
			for (int i = 0; ; i++)
			{
				try
				{
					// Only files under new or cur that contain the marker count; the '/'
					// separators match Unix paths.
					return Directory.GetFiles(Path.Combine(Root, "maildir", user), "*", SearchOption.AllDirectories)
						.Where(f => (f.Contains("/new/") || f.Contains("/cur/")) && File.ReadAllText(f).Contains(marker)).ToArray();
				}
				catch (IOException) when (i < 5) { Thread.Sleep(100); }
			}
		}

		static void Cleanup(string user, string marker)
		{
			foreach (string f in Files(user, marker)) File.Delete(f);
		}

		static byte[] Read(Stream stream)
		{
			MemoryStream copy = new MemoryStream();
			stream.CopyTo(copy);
			return copy.ToArray();
		}

		static MailWriter Mail(string marker, byte[] attachment)
		{
			MailWriter mail = new MailWriter();
			mail.FromAddress = AliceAddress;
			mail.Headers.Add("From", AliceAddress);
			mail.Headers.Add("To", BobAddress);
			mail.Headers.Add("Subject", "受信テスト");
			mail.ToAddressList.Add(BobAddress);
			mail.MainPart = new MultiPart(new TextPart("こんにちは\r\n." + marker), new FilePart(attachment, "data.bin"));
			return mail;
		}

		[Fact]
		public void RoundTrip_SmtpClientSends_PopClientListsAndFetches_MailReaderReads()
		{
			string marker = Guid.NewGuid().ToString("N");
			byte[] attachment = new byte[5000];
			new Random(4).NextBytes(attachment);
			try
			{
				SmtpClient smtp = new SmtpClient(Host, Smtp);
				Assert.True(smtp.Connect());
				smtp.SendMail(Mail(marker, attachment));
				smtp.Close();
				string file = Assert.Single(Files(Bob, marker));
				long length = new FileInfo(file).Length;

				PopClient pop = Client(new BasicPopLogon(Bob, BobPassword), TestServer.Pop, AuthenticationProtocols.None, false);
				Assert.True(pop.Connect());
				// The UID is compared with the file name up to the first ':', since a Maildir file
				// in cur can carry an info suffix after it.
				MailData mail = pop.MailDatas.Single(m => m.UID == Path.GetFileName(file).Split(':')[0]);
				Assert.Equal(length, mail.Length);
				Assert.True(mail.LoadBody());

				MailReader reader = new MailReader(mail.DataStream, false);
				Assert.Equal("受信テスト", reader.HeaderCollection["Subject"]);
				// The body line starting with '.' checks that dot-stuffing on SMTP and its removal
				// on POP cancel out.
				Assert.Equal("こんにちは\r\n." + marker, reader.MainText);
				Assert.Equal("data.bin", reader.FileCollection[0].FileName);
				Assert.Equal(attachment, reader.FileCollection[0].GetData(0, reader.FileCollection[0].FileSize));

				Assert.True(mail.Delete());
				pop.Close();
				// The file is expected to be gone once Close has run after Delete.
				Assert.Empty(Files(Bob, marker));
				AssertDirections();
			}
			finally { Cleanup(Bob, marker); }
		}

		[Theory]
		[InlineData(false, AuthenticationProtocols.None, TestServer.Pop)]
		[InlineData(true, AuthenticationProtocols.None, TestServer.Pop)]
		[InlineData(false, AuthenticationProtocols.SSL, Pops)]
		[InlineData(true, AuthenticationProtocols.TLS, TestServer.Pop)]
		public void LogsOnOverEachProtocol_LoadsHeaderAndBody_DeleteRemovesOnClose(bool apop, AuthenticationProtocols protocol, int port)
		{
			string marker = Guid.NewGuid().ToString("N");
			byte[] data;
			string uid = Put(Bob, marker, out data);
			try
			{
				IPopLogon logon = apop ? (IPopLogon)new APopLogon(Bob, BobPassword) : new BasicPopLogon(Bob, BobPassword);
				PopClient pop = Client(logon, port, protocol, true);
				Assert.True(pop.Connect());
				bool encrypted = protocol != AuthenticationProtocols.None;
				Assert.Equal(encrypted, pop.IsEncrypted);
				// With encryption, the validation handler must have been asked exactly once;
				// without it, never.
				Assert.Equal(encrypted ? 1 : 0, certificateAsked);
				Assert.Equal(protocol == AuthenticationProtocols.TLS, Sent.Contains("STLS \r\n"));
				Assert.Contains(Sent, m => m.StartsWith(apop ? "APOP bob " : "PASS "));

				MailData mail = pop.MailDatas.Single(m => m.UID == uid);
				Assert.Equal(data.Length, mail.Length);
				CountdownEvent loaded = new CountdownEvent(2);
				List<int> headerRead = new List<int>(), bodyRead = new List<int>();
				mail.HeaderLoaded += (s, e) => loaded.Signal();
				mail.BodyLoaded += (s, e) => loaded.Signal();
				mail.HeaderDataReceive += (s, e) => { lock (headerRead) headerRead.Add(e.ReadLength); };
				mail.BodyDataReceive += (s, e) => { lock (bodyRead) bodyRead.Add(e.ReadLength); };

				Assert.True(mail.LoadHeader());
				// The header bytes run up to and including the first blank line: its index plus
				// the four bytes of CRLFCRLF.
				int headerLength = Encoding.ASCII.GetString(data).IndexOf("\r\n\r\n") + 4;
				Assert.Equal(data.Take(headerLength).ToArray(), Read(mail.HeaderStream));
				Assert.True(mail.LoadBody());
				Assert.Equal(data, Read(mail.DataStream));
				Assert.True(loaded.Wait(5000));
				// The progress events must include one whose ReadLength equals the full header
				// length and one equal to the whole mail length.
				Assert.True(SpinWait.SpinUntil(() => { lock (headerRead) lock (bodyRead) return headerRead.Contains(headerLength) && bodyRead.Contains(data.Length); }, 5000));

				Assert.True(mail.Delete());
				pop.Close();
				Assert.StartsWith("QUIT", Sent.Last());
				Assert.Empty(Files(Bob, marker));
				AssertDirections();
			}
			finally { Cleanup(Bob, marker); }
		}

		[Fact]
		public void AsyncLoadsAndKeepAliveNoop_DontHangOrBreakCommands_ResetDeleteKeepsMail()
		{
			string marker = Guid.NewGuid().ToString("N");
			byte[] data;
			string uid = Put(Alice, marker, out data);
			try
			{
				PopClient pop = Client(new BasicPopLogon(Alice, AlicePassword), TestServer.Pop, AuthenticationProtocols.None, false);
				pop.KeepAlive = true;
				// Keep-alive with interval 1 is expected to send NOOP lines whenever the client is
				// idle, which the assertions below check.
				pop.KeepAliveInterval = 1;
				Within(60, () =>
				{
					Assert.True(pop.Connect());
					MailData mail = pop.MailDatas.Single(m => m.UID == uid);
					ManualResetEventSlim header = new ManualResetEventSlim(), body = new ManualResetEventSlim();
					mail.HeaderLoaded += (s, e) => header.Set();
					mail.BodyLoaded += (s, e) => body.Set();
					Assert.True(mail.LoadBodyAnsync());
					Assert.True(mail.LoadHeaderAnsync());
					Assert.True(body.Wait(10000) && header.Wait(10000));
					Assert.Equal(data, Read(mail.DataStream));
					Assert.StartsWith("From: ", Encoding.ASCII.GetString(Read(mail.HeaderStream)));

					// 空いている間は keepalive の NOOP が出て、その後のコマンドも自分の応答を受け取る
					Assert.True(SpinWait.SpinUntil(() => Sent.Count(m => m == "NOOP \r\n") >= 2, 10000));
					Assert.True(mail.LoadBody());
					Assert.Equal(data, Read(mail.DataStream));

					Assert.True(mail.DeleteAnsync());
					Assert.True(SpinWait.SpinUntil(() => Sent.Any(m => m.StartsWith("DELE ")), 10000));
					Assert.True(pop.ResetDelete());
					pop.Close();
				});
				// Ignoring NOOP and QUIT lines, the last command must be RSET, and the mail must
				// still exist because the reset undid DELE.
				Assert.StartsWith("RSET", Sent.Reverse().First(m => m != "NOOP \r\n" && !m.StartsWith("QUIT")));
				Assert.Single(Files(Alice, marker));
				AssertDirections();
			}
			finally { Cleanup(Alice, marker); }
		}

		[Fact]
		public void AsyncLoadsQueuedBeforeClose_AllRunBeforeQuit_EveryHandlerCalled()
		{
			string marker = Guid.NewGuid().ToString("N");
			byte[] data;
			string uid = Put(Alice, marker, out data);
			try
			{
				PopClient pop = Client(new BasicPopLogon(Alice, AlicePassword), TestServer.Pop, AuthenticationProtocols.None, false);
				Assert.True(pop.Connect());
				MailData mail = pop.MailDatas.Single(m => m.UID == uid);
				// Three queued loads with two handlers each give six BodyLoaded signals, and read
				// needs two full-length progress signals.
				CountdownEvent loaded = new CountdownEvent(6), read = new CountdownEvent(2);
				mail.BodyLoaded += (s, e) => { if (!((DataLoadedArgs)e).Error) loaded.Signal(); };
				mail.BodyLoaded += (s, e) => { if (!((DataLoadedArgs)e).Error) loaded.Signal(); };
				mail.BodyDataReceive += (s, e) => { if (e.ReadLength == data.Length && !read.IsSet) read.Signal(); };
				mail.BodyDataReceive += (s, e) => { if (e.ReadLength == data.Length && !read.IsSet) read.Signal(); };
				for (int i = 0; i < 3; i++) Assert.True(mail.LoadBodyAnsync());
				// Close is called while the three loads may still be queued; all of them must send
				// RETR before QUIT is the last line.
				pop.Close();
				Assert.True(loaded.Wait(10000) && read.Wait(10000));
				Assert.Equal(3, Sent.Count(m => m.StartsWith("RETR ")));
				Assert.StartsWith("QUIT", Sent.Last());
			}
			finally { Cleanup(Alice, marker); }
		}

		[Fact]
		public void ConnectFailed_NextConnectConnects()
		{
			bool accept = false;
			PopClient pop = new PopClient(new BasicPopLogon(Bob, BobPassword), Host, TestServer.Pop);
			pop.AuthenticationProtocol = AuthenticationProtocols.TLS;
			pop.CertificateValidation += (s, e) => e.Cancel = !accept;
			Within(30, () =>
			{
				// The first attempt fails because the certificate is refused; the same PopClient
				// must then connect once the certificate is accepted.
				Assert.False(pop.Connect());
				accept = true;
				Assert.True(pop.Connect());
				pop.Close();
			});
		}

		/// <summary>RETR の途中でサーバーが切断すると、待ち続けずに失敗を返す（127.0.0.1 の小さな POP サーバーが相手）</summary>
		[Fact]
		public void ServerClosesDuringRetr_LoadBodyFails()
		{
			TcpListener listener = new TcpListener(IPAddress.Loopback, 0);
			listener.Start();
			Task.Run(() =>
			{
				using (TcpClient client = listener.AcceptTcpClient())
				{
					NetworkStream stream = client.GetStream();
					StreamReader reader = new StreamReader(stream, Encoding.ASCII);
					Action<string> write = text => { byte[] b = Encoding.ASCII.GetBytes(text); stream.Write(b, 0, b.Length); };
					write("+OK ready\r\n");
					for (string line; (line = reader.ReadLine()) != null && !line.StartsWith("RETR"); )
						write(line == "LIST" ? "+OK\r\n1 100\r\n.\r\n" : line == "UIDL" ? "+OK\r\n1 a\r\n.\r\n" : line == "CAPA" ? "-ERR\r\n" : "+OK\r\n");
					// Only part of the mail is sent, with no terminating line, before the using
					// block closes the socket.
					write("+OK\r\npart of the mail");
				}
			});
			PopClient pop = new PopClient(new BasicPopLogon(Bob, BobPassword), Host, ((IPEndPoint)listener.LocalEndpoint).Port);
			Within(30, () =>
			{
				Assert.True(pop.Connect());
				// LoadBody must return false instead of waiting for the rest of the mail.
				Assert.False(pop.MailDatas[0].LoadBody());
			});
			listener.Stop();
		}

		[Theory]
		[InlineData(false, "wrong", AuthenticationProtocols.None, TestServer.Pop)]
		[InlineData(true, "wrong", AuthenticationProtocols.None, TestServer.Pop)]
		[InlineData(false, BobPassword, AuthenticationProtocols.SSL, Pops)]
		public void ConnectFails_ThenCloseReturns(bool apop, string password, AuthenticationProtocols protocol, int port)
		{
			IPopLogon logon = apop ? (IPopLogon)new APopLogon(Bob, password) : new BasicPopLogon(Bob, password);
			PopClient pop = Client(logon, port, protocol, false);
			Within(30, () =>
			{
				Assert.False(pop.Connect());
				pop.Close();
			});
			Assert.False(pop.Connected);
			if (protocol == AuthenticationProtocols.SSL)
			{
				Assert.Equal(1, certificateAsked);
				// With the certificate refused on the SSL port, no server message is received at
				// all.
				Assert.Empty(received);
			}
			else
			{
				// The second-to-last reply must be the -ERR for the rejected logon, with one more
				// reply after it, and the last sent line must be QUIT.
				Assert.StartsWith("-ERR", received[received.Count - 2].Message);
				Assert.StartsWith("QUIT", Sent.Last());
			}
		}

		[Theory]
		[InlineData(AlicePassword, true, true)]
		[InlineData("wrong", false, false)]
		public void PopBeforeSmtp_LogsOnThenSends(string password, bool apop, bool sends)
		{
			string marker = Guid.NewGuid().ToString("N");
			try
			{
				// PopBeforeSMTP logs on to the POP port before SMTP. With the wrong password,
				// Connect is expected to return false and no mail arrives.
				SmtpClient smtp = new SmtpClient(Host, Smtp, new PopBeforeSMTP(Alice, password, IPAddress.Parse(Host), TestServer.Pop, apop));
				Assert.Equal(sends, smtp.Connect());
				if (sends) smtp.SendMail(Mail(marker, new byte[10]));
				smtp.Close();
				Assert.Equal(sends ? 1 : 0, Files(Bob, marker).Length);
			}
			finally { Cleanup(Bob, marker); }
		}
	}
}
