/*
 * Parses a message from a file or stream into headers, a decoded body and attachments. LoadHeader
 * reads the header block up to the first blank line and unfolds continuation lines. LoadParts then
 * builds the ContentType from those headers and reads the rest of the same stream. Application,
 * image, audio, video, model and unknown types become a File. Text and message become decoded data
 * unless the disposition starts with "attachment". Multipart is split at its boundary: the text
 * before the first boundary becomes this reader's data, and each later segment is parsed as a
 * child MailReader in parts. FirstTextPart, FileCount and FileCollection walk this tree. When
 * bodies are skipped, leaf bodies are not read, but multipart bodies are still split.
 */
using System;
using System.IO;
using System.Text;
using DRADETEC.Reader.Header;
using Mail.Transfer;

namespace DRADETEC.Reader
{
	/// <summary>メール読み込みクラス</summary>
	public class MailReader
	{
		/// <summary>
		/// Set only by ParseFile, that is, for a leaf part read as an attachment.
		/// </summary>
		private File file;
		private bool header_only;
		private ContentType ct;
		private byte[] data;
		private string charset;
		private HeaderCollection headers = new HeaderCollection();
		private PartCollection parts = new PartCollection();

		/// <summary>Body Charset.</summary>
		public string EncodeCharset
		{
			get { return charset; }
			set { charset = value; }
		}

		/// <summary>このメールの ContentType を表します。</summary>
		public ContentType ContentType
		{
			get { return ct; }
		}

		/// <summary>
		/// メール本文をテキストで返します。
		/// </summary>
		public string MainText
		{
			get
			{
				MailReader mail = FirstTextPart;

				// Decoded with the charset of the part that supplied the text. With no text part,
				// the result is empty.
				if ((mail != null) && (mail.MainData != null))
					return TextDecoder.Decode(mail.charset, mail.MainData, null);

				return String.Empty;
			}
		}

		/// <summary>
		/// メール本文をバイト配列で返します。
		/// </summary>
		public byte[] MainData
		{
			get { return data; }
		}

		/// <summary>このメールの添付ファイルを返します。</summary>
		public FileCollection FileCollection
		{
			get
			{
				// When bodies are skipped, the result is null rather than an empty collection.
				if (header_only)
					return null;

				FileCollection files = new FileCollection();

				// Child files are listed first, followed by this reader's own file.
				if (ct.Types == ContentType.MIMETypes.Multipart)
				{
					files.AddFiles(parts.AllFiles);
				}

				if (file != null)
					files.AddFile(file);

				return files;
			}
		}

		/// <summary>全添付ファイル数</summary>
		public int FileCount
		{
			get
			{
				int count = 0;

				if (ct.Types == ContentType.MIMETypes.Multipart)
				{
					count += parts.TotalFileCount;
				}

				if (file != null)
					count ++;

				return count;
			}
		}


		/// <summary>マルチパートタイプのヘッダである場合、そこに所属する多数のメールを返す。</summary>
		public PartCollection PartCollection
		{
			get { return parts; }
		}

		/// <summary>ヘッダーを返します</summary>
		public HeaderCollection HeaderCollection
		{
			get { return headers; }
		}

		/// <summary>本文を Charset ごと返します。</summary>
		public MailReader FirstTextPart
		{
			get
			{
				// For multipart, the search runs depth-first through the children. Otherwise this
				// reader qualifies only if it holds body data.
				if (ct.Types == ContentType.MIMETypes.Multipart)
				{
					return parts.FirstTextPart;
				}
				else
				{
					if (data != null)
						return this;
					else
						return null;
				}
			}
		}

		/// <summary>指定ファイルからメールを読み込みます。</summary>
		public MailReader(string FileName, bool NoBodyRead)
		{
			// A missing file does not throw. The ContentType is built from the empty header
			// collection, so the reader looks like Text with no data.
			if (System.IO.File.Exists(FileName))
			{
				FileStream str = new FileStream(FileName, FileMode.Open,
												FileAccess.Read);

				header_only = NoBodyRead;

				try
				{
					LoadHeader(str);
					LoadParts(str);
				}
				finally
				{
					// The file is closed even when parsing throws.
					str.Close();
				}
			}
			else
			{
				ct = new ContentType(this);
			}
		}

		/// <summary>ストリームからメールを読み込みます。</summary>
		public MailReader(Stream Stream, bool NoBodyRead)
		{
			header_only = NoBodyRead;

			// The order matters: LoadParts builds the ContentType from the headers and reads the
			// body from where LoadHeader left the stream.
			LoadHeader(Stream);
			LoadParts(Stream);
		}

		private void LoadParts(Stream source)
			//パートで分割して再帰的にパースする。
		{
			ct = new ContentType(this);

			switch (ct.Types)
			{
				//添付ファイル
				case ContentType.MIMETypes.Application:
				case ContentType.MIMETypes.Image:
				case ContentType.MIMETypes.Audio:
				case ContentType.MIMETypes.Video:
				case ContentType.MIMETypes.Model:
				case ContentType.MIMETypes.Unsupporting:

					//ファイルパートを読み込むまでもない
					if (header_only)
					{
						// SkipParts reads nothing, so the body is simply left in the stream.
						SkipParts(source);
					}
					else
					{
						ParseFile(source);
					}

					break;

				//テキストパート
				case ContentType.MIMETypes.Text:
				case ContentType.MIMETypes.Message:

					if (header_only)
					{
						SkipParts(source);
					}
					else
					{
						string content_disposition =
							headers["Content-Disposition"];

						// StartsWith is case-sensitive here, so only a disposition written exactly
						// as "attachment" turns a text part into a file.
						if ((content_disposition != null) &&
							(content_disposition.StartsWith("attachment")))
						{
							ParseFile(source);
						}
						else
						{
							ParseData(source);
						}
					}

					break;

				case ContentType.MIMETypes.Multipart:

					// Multipart is split even when bodies are skipped, so that child headers are
					// still parsed.
					ParseParts(source);

					break;
			}
		}

		private void ParseParts(Stream source)
			//分割して、再帰的にparseする
		{
			// The pattern is "--" plus the boundary. For boundary "xyz" it is "--xyz"; a null
			// boundary gives just "--".
			byte[] part_begin =
				System.Text.Encoding.ASCII.GetBytes("--" + ct.Boundary);

			//メール本文
			BoundaryReader splitter = new BoundaryReader(source);
			// The preamble before the first boundary becomes this reader's own data.
			ParseData(splitter.ReadPart(part_begin));

			//各パート
			while ((source.Position < source.Length) && (splitter.HasNextPart))
			{
				// Each segment runs up to the next boundary line. The loop stops at the end of the
				// stream or after the closing "--" boundary.
				MemoryStream part = splitter.ReadPart(part_begin);

				// Each part is parsed recursively as a message of its own, with the same
				// body-skipping choice.
				MailReader mail = new MailReader(part, header_only);

				parts.AddPart(mail);
			}
		}

		//メール本文をスキップ
		private void SkipParts(Stream source)
		{
		}

		private void ParseData(Stream source)
		{
			//転送形式デコーダ
			ITransferTarget Decoder;

			// The encoding name is lowercased before matching. "7bit" and unrecognised names share
			// UnknownEncoding.
			switch (ct.Encoding.ToLower())
			{
				case "8bit":
					Decoder = new EightBitEncoding();
					break;
				case "7bit":
					Decoder = new UnknownEncoding();
					break;
				case "quoted-printable":
					Decoder = new QuotedPrintableEncoding();
					break;
				case "base64":
					Decoder = new Base64Encoding();
					break;
				default:
					Decoder = new UnknownEncoding();
					break;
			}

			//デコード
			BinaryReader reader = new BinaryReader(source);
			// Asking for Length bytes returns whatever remains after the current position, which
			// is the body when the stream has already been read past the header.
			data = Decoder.CTE2Encoding(reader.ReadBytes((int)reader.BaseStream.Length));
			//charset
			charset = ct.Charset;
		}

		private void ParseFile(Stream source)
		{
			file = new File(source, ct);
		}

		/// <summary>
		/// Uses BoundaryReader's blank-line stop, so the source stream is left at the start of the
		/// body.
		/// </summary>
		private void LoadHeader(Stream Source)
		{
			BoundaryReader splitter = new BoundaryReader(Source);

			StreamReader header_source =
				new StreamReader(splitter.ReadRemaining());

			HeaderString header_buf = null;

			while (header_source.Peek() != -1)
			{
				string line = header_source.ReadLine();

				// Blank lines are skipped.
				if (line.Length == 0) continue;

				// A line starting with a tab or space continues the previous header, with its
				// first character dropped. Such a line before any header is ignored.
				if ((line[0] == '\t') || (line[0] == ' '))
				{
					if (header_buf != null)
						header_buf.AddValue(line.Substring(1));
				}
				else
				{
					// A header is stored only when the next one starts, so the last header is
					// stored after the loop.
					if (header_buf != null)
						headers.AddOrMerge(header_buf);

					header_buf = new HeaderString(line);
				}
			}

			if (header_buf != null)
				headers.AddOrMerge(header_buf);
		}
	}
}
