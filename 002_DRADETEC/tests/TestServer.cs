/*
 * Holds the addresses, ports and accounts of the local test servers and reads back what they
 * delivered.
 */
using System;
using System.IO;
using System.Linq;

namespace DRADETEC.Tests
{
	/// <summary>
	/// scripts/mail-servers.sh が 127.0.0.1 で起動するテスト用サーバーの設定
	/// </summary>
	static class TestServer
	{
		public const string Host = "127.0.0.1";
		public const int Smtp = 2525;		// 平文 + STARTTLS
		public const int Smtps = 2465;		// 接続時からSSL
		public const int Pop = 2110;		// 平文 + STLS
		public const int Pops = 2995;		// 接続時からSSL

		public const string Alice = "alice", AlicePassword = "alicepass", AliceAddress = "alice@example.test";
		public const string Bob = "bob", BobPassword = "bobpass", BobAddress = "bob@example.test";
		public const string RefusedAddress = "refused@example.test";	// MailAddressPattern はドメインにドットを要する

		public static string Root
		{
			// MAILTEST_ROOT, when set, overrides /tmp/mailtest.
			get { return Environment.GetEnvironmentVariable("MAILTEST_ROOT") ?? "/tmp/mailtest"; }
		}

		/// <summary>ユーザーの Maildir に届いたメールのうち、本文に marker を含むもの</summary>
		public static string[] Delivered(string user, string marker)
		{
			string dir = Path.Combine(Root, "maildir", user);
			// A user who never received mail has no folder yet, so the result is empty.
			if (!Directory.Exists(dir)) return new string[0];
			// Only new and cur hold delivered Maildir files; files still in tmp are skipped.
			return Directory.GetFiles(dir, "*", SearchOption.AllDirectories)
				.Where(f => f.Contains("/new/") || f.Contains("/cur/"))
				.Select(f => File.ReadAllText(f))
				.Where(t => t.Contains(marker))
				.ToArray();
		}
	}
}
