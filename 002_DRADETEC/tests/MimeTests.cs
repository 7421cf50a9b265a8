/*
 * Tests that MailReader correctly reads back mail built by MailWriter as well as mail from an
 * outside file. The cases cover encoded-word headers, folding and CR/LF stripping, text bodies in
 * four transfer encodings, attachments with plain and RFC 2231 names, an over-long line, a
 * truncated quoted-printable escape, and nested multiparts from a sample .eml file. Each write
 * test serializes with ToArray and parses the bytes again from a MemoryStream.
 */
using System;
using System.IO;
using System.Text;
using DRADETEC.Reader;
using DRADETEC.Writer;
using Xunit;

namespace DRADETEC.Tests
{
	/// <summary>
	/// MailWriter で作ったメール、他のプログラムが作ったメールを MailReader で読む
	/// </summary>
	public class MimeTests
	{
		static MailReader WriteAndRead(MailWriter mail)
		{
			return new MailReader(new MemoryStream(mail.ToArray()), false);
		}

		/// <summary>
		/// Random with a fixed seed gives the same bytes on every run, so a failing attachment
		/// comparison can be reproduced.
		/// </summary>
		static byte[] Bytes(int length, int seed)
		{
			byte[] data = new byte[length];
			new Random(seed).NextBytes(data);
			return data;
		}

		// ---- 作る → 読む ----

		[Fact]
		public void MailWriterTextAndFile_ReadBackByMailReader()
		{
			MailWriter mail = new MailWriter();
			mail.Headers.Add("From", "alice@example.com");
			mail.Headers.Add("To", "bob@example.com");
			mail.Headers.Add("Subject", "Monthly report");
			byte[] data = Bytes(3000, 1);
			mail.MainPart = new MultiPart(new TextPart("Hello Bob,\r\nthe report is attached."), new FilePart(data, "report.zip"));

			byte[] raw = mail.ToArray();
			string text = Encoding.ASCII.GetString(raw);
			// Compares the count of '\n' with the count of "\r\n". Equal counts mean every LF in
			// the output is preceded by CR, so the writer emits no bare line feeds.
			Assert.Equal(text.Split('\n').Length - 1, text.Split(new[] { "\r\n" }, StringSplitOptions.None).Length - 1);

			MailReader reader = new MailReader(new MemoryStream(raw), false);
			Assert.Equal("Monthly report", reader.HeaderCollection["Subject"]);
			Assert.Equal("Hello Bob,\r\nthe report is attached.", reader.MainText);
			Assert.Equal(1, reader.FileCount);
			Assert.Equal("report.zip", reader.FileCollection[0].FileName);
			// GetData from offset 0 for FileSize bytes returns the whole decoded attachment, which
			// must match the original bytes exactly.
			Assert.Equal(data, reader.FileCollection[0].GetData(0, reader.FileCollection[0].FileSize));
		}

		// ---- ヘッダー ----

		[Fact]
		public void Headers_JapaneseSubjectAndFrom_RoundTrip_WithMessageIdAndDate()
		{
			MailWriter mail = new MailWriter();
			string subject = "【ご案内】添付ファイル付きの長い件名を折り返して送ります（第３四半期の売上報告書）";
			mail.Headers.Add("From", "山田 太郎 <yamada@example.jp>");
			mail.Headers.Add("Subject", subject);
			// エンコードワードの後で折り返した英数字の前の空白も残る
			string comment = "受信テスト " + Guid.NewGuid().ToString("N");
			mail.Headers.Add("Comments", comment);

			string raw = Encoding.ASCII.GetString(mail.ToArray());
			// The long Japanese subject is written as iso-2022-jp B encoded words split over
			// folded lines, each continuation starting with CRLF and a tab.
			Assert.Contains("Subject: =?iso-2022-jp?B?", raw);
			Assert.Contains("\r\n\t=?iso-2022-jp?B?", raw);
			// Substring(6) drops the five Japanese characters and the space, leaving the GUID
			// text. The space before that text must survive folding after the last encoded word.
			Assert.Contains("?=\r\n\t " + comment.Substring(6), raw);

			MailReader reader = new MailReader(new MemoryStream(Encoding.ASCII.GetBytes(raw)), false);
			Assert.Equal(subject, reader.HeaderCollection["Subject"]);
			Assert.Equal(comment, reader.HeaderCollection["Comments"]);
			// The space, tab and space between two adjacent encoded words are expected to
			// disappear, so the decoded text is the two words joined directly.
			Assert.Equal("受信テスト受信テスト", DRADETEC.Reader.Header.HeaderString.HeaderDecode("=?iso-2022-jp?B?GyRCPHU/LiVGJTklSBsoQg==?= \t =?iso-2022-jp?B?GyRCPHU/LiVGJTklSBsoQg==?="));
			Assert.Equal("山田 太郎 <yamada@example.jp>", reader.HeaderCollection["From"]);
			// No Message-ID or Date was added, so these assertions check that the writer supplies
			// both, with the date within one minute of now.
			Assert.Matches("^<[^@]+@[^>]+>$", reader.HeaderCollection["Message-ID"]);
			DRADETEC.Reader.Header.DateTime date = new DRADETEC.Reader.Header.DateTime(reader);
			Assert.False(date.Error);
			Assert.InRange((System.DateTime.Now - date.Value).TotalMinutes, -1, 1);
		}

		[Fact]
		public void Headers_CrLfInValue_CannotStartNewHeader()
		{
			MailWriter mail = new MailWriter();
			mail.Headers.Add("Subject", "hello\r\nBcc: victim@example.com\r\n\r\nbody");

			MailReader reader = WriteAndRead(mail);
			Assert.Null(reader.HeaderCollection["Bcc"]);
			// CR and LF are removed from the value, so the injected text stays inside Subject and
			// the body stays empty.
			Assert.Equal("helloBcc: victim@example.combody", reader.HeaderCollection["Subject"]);
			Assert.Equal(string.Empty, reader.MainText);
		}

		[Fact]
		public void Headers_OtherCharset_IsLabelledWithIt()
		{
			// The charset name passed to HeaderEncode must appear as the label of the first
			// encoded word, and the decoder must honour it.
			string[] words = DRADETEC.Writer.Header.HeaderString.HeaderEncode("日本語の件名", 70, "utf-8");
			Assert.StartsWith("=?utf-8?B?", words[0]);
			Assert.Equal("日本語の件名", DRADETEC.Reader.Header.HeaderString.HeaderDecode(string.Join(" ", words)));
		}

		// ---- 本文 ----

		[Theory]
		[InlineData(ContentTransferEncodings.Bit7, Charsets.JIS, "7bit")]
		[InlineData(ContentTransferEncodings.Bit8, Charsets.UTF8, "8bit")]
		[InlineData(ContentTransferEncodings.BASE64, Charsets.ShiftJIS, "base64")]
		[InlineData(ContentTransferEncodings.QuotedPrintable, Charsets.UTF8, "quoted-printable")]
		public void Bodies_TextPartInEachTransferEncoding_RoundTrip(ContentTransferEncodings cte, Charsets charset, string name)
		{
			// The text mixes an '=' sign, full-width characters and CRLF line breaks, which each
			// transfer encoding must carry unchanged.
			string text = "本文の一行目です。 a=b\r\n二行目　全角スペース\r\nlast line";
			MailWriter mail = new MailWriter();
			mail.MainPart = new TextPart(text, charset, cte);

			MailReader reader = WriteAndRead(mail);
			Assert.Equal(name, reader.ContentType.Encoding);
			Assert.Equal(text, reader.MainText);
		}

		// ---- 添付ファイル ----

		[Theory]
		[InlineData(false)]
		[InlineData(true)]
		public void Attachments_TwoFileParts_NonAsciiName(bool rfc2231)
		{
			byte[] data1 = Bytes(100, 2), data2 = Bytes(5000, 3);
			FilePart part1 = new FilePart(data1, "第３四半期 売上報告書.pdf");
			FilePart part2 = new FilePart(data2, "data.bin");
			part1.RFC2231Enable = rfc2231;
			part2.RFC2231Enable = rfc2231;
			MailWriter mail = new MailWriter();
			mail.MainPart = new MultiPart(new TextPart("本文"), part1, part2);

			byte[] raw = mail.ToArray();
			// The RFC 2231 filename form appears in the raw mail only when RFC2231Enable is set.
			// Either way, the non-ASCII name must read back the same.
			Assert.Equal(rfc2231, Encoding.ASCII.GetString(raw).Contains("filename*=iso-2022-jp''"));
			MailReader reader = new MailReader(new MemoryStream(raw), false);
			Assert.Equal("本文", reader.MainText);
			Assert.Equal(2, reader.FileCount);
			Assert.Equal("第３四半期 売上報告書.pdf", reader.FileCollection[0].FileName);
			Assert.Equal("data.bin", reader.FileCollection[1].FileName);
			Assert.Equal(data1, reader.FileCollection[0].GetData(0, reader.FileCollection[0].FileSize));
			Assert.Equal(data2, reader.FileCollection[1].GetData(0, reader.FileCollection[1].FileSize));
		}

		// ---- 他のプログラムが作ったメール（Python の email パッケージで作成） ----

		[Fact]
		public void Reader_LineOver10240Bytes_AndQuotedPrintableEndingInHalfEscape()
		{
			string longLine = new string('x', 30000);
			// The first part is a single 30000-character line. The second is quoted-printable
			// ending in '=4', an escape with only one hex digit, which is expected to be dropped
			// so that only "abc=d" remains.
			string raw = "Content-Type: multipart/mixed; boundary=\"b\"\r\n\r\n--b\r\nContent-Type: text/plain\r\n\r\n" + longLine
				+ "\r\n--b\r\nContent-Type: text/plain\r\nContent-Transfer-Encoding: quoted-printable\r\n\r\nabc=3Dd=4\r\n--b--\r\n";
			MailReader reader = new MailReader(new MemoryStream(Encoding.ASCII.GetBytes(raw)), false);
			Assert.Equal(longLine, reader.PartCollection[0].MainText);
			Assert.Equal("abc=d", reader.PartCollection[1].MainText);
		}

		[Fact]
		public void ForeignMail_EncodedWordsBodiesNestedPartsAndFileSave()
		{
			string path = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "python-nested.eml");
			MailReader reader = new MailReader(path, false);

			// Q/B エンコードのヘッダー（utf-8, iso-2022-jp, iso-8859-1, shift_jis）
			Assert.Equal("Grüße aus Köln, 日本語", reader.HeaderCollection["Subject"]);
			Assert.Equal("山田 太郎 <yamada@example.jp>", reader.HeaderCollection["From"]);
			Assert.Equal("José Müller <jose@example.com>", reader.HeaderCollection["To"]);
			Assert.Equal("シフトJISの件名", reader.HeaderCollection["X-Memo"]);

			// multipart/mixed の中の multipart/alternative: quoted-printable と base64 の本文
			Assert.Equal("こんにちは、Pythonからのメールです。\r\nÄpfel = 10€\r\n", reader.MainText);
			// The top-level MainText comes from inside the nested alternative part.
			// PartCollection[0] is that alternative part, and its second part holds the base64
			// HTML.
			MailReader alternative = reader.PartCollection[0];
			Assert.Equal("alternative", alternative.ContentType.SubType);
			Assert.Equal("<p>本文はBase64です。</p>\r\n", alternative.PartCollection[1].MainText);

			// 添付ファイル: RFC2231 の名前、text/csv の添付、FileSave
			Assert.Equal(2, reader.FileCount);
			Assert.Equal("報告書.bin", reader.FileCollection[0].FileName);
			Assert.Equal("list.csv", reader.FileCollection[1].FileName);
			string dir = Path.Combine(Path.GetTempPath(), "mimetest-" + Guid.NewGuid().ToString("N"));
			Directory.CreateDirectory(dir);
			try
			{
				reader.FileCollection[0].FileSave(dir);
				reader.FileCollection[1].FileSave(dir);
				// FileSave writes each attachment under its own FileName in the temporary folder.
				// The binary file is expected to hold the bytes 0 through 255 in order.
				byte[] all = new byte[256];
				for (int i = 0; i < all.Length; i++) all[i] = (byte)i;
				Assert.Equal(all, System.IO.File.ReadAllBytes(Path.Combine(dir, "報告書.bin")));
				Assert.Equal("a,b\r\n1,2\r\n", System.IO.File.ReadAllText(Path.Combine(dir, "list.csv")));
			}
			finally
			{
				Directory.Delete(dir, true);
			}
		}
	}
}
