/*
 * Builds an attachment part for an outgoing message. The file data comes either from a path or
 * from a byte array, through the FileDataBase subclasses, and is always Base64-encoded. Build
 * writes the Content-Type, Content-Transfer-Encoding and Content-Disposition headers. Build runs
 * in the constructors and again whenever MIMEType, FileName or RFC2231Enable is set, so the
 * headers follow the current values. In the default mode the file name is encoded with
 * HeaderString.HeaderEncode and placed in both the name and filename parameters. In RFC2231 mode
 * it appears only as a percent-encoded filename*. GetBodyStream reads the data when it is called
 * and returns it as Base64 text.
 */
using System;
using System.Text;
using DRADETEC.Writer.Header;
using Mail.Transfer;

namespace DRADETEC.Writer
{
	public partial class FilePart :IPart
	{
		/// <summary>
		/// Both constructors set Base64, and nothing else changes it.
		/// </summary>
		ITransferTarget transfer;
		string mimeType;
		FileDataBase file;
		bool rfc2231Enable;
		HeaderCollection headers;

		/// <summary>
		/// Setting this switches how the file name is written and rebuilds the headers.
		/// </summary>
		public bool RFC2231Enable
		{
			set 
			{
				rfc2231Enable = value;
				Build();
			}

			get { return rfc2231Enable; }
		}

		public HeaderCollection Headers
		{
			get { return headers; }
		}

		public string MIMEType
		{
			set 
			{
				mimeType = value;
				Build();
			}

			get { return mimeType; }
		}

		public string FileName
		{
			set 
			{
				// The header file name is changed; an IOFile still reads from its original path.
				file.FileName = value;
				Build();
			}

			get { return file.FileName; }
		}

		/// <summary>
		/// The MIME type defaults to application/octet-stream.
		/// </summary>
		public FilePart(string Filename) : this(Filename, "application/octet-stream")
		{}

		public FilePart(string Filename, string MIMEType)
		{
			transfer = new Base64Encoding();
			rfc2231Enable = false;
			this.mimeType = MIMEType;
			this.file = new IOFile(Filename);
			this.headers = new HeaderCollection();
			// Build runs last because it reads mimeType, file and headers.
			Build();
		}

		public FilePart(byte[] Data, string TempFilename) : this(Data, TempFilename, "application/octet-stream") { }
		public FilePart(byte[] Data, string TempFilename, string MIMEType)
		{
			transfer = new Base64Encoding();
			rfc2231Enable = false;
			this.mimeType = MIMEType;
			this.file = new BinaryData(Data,TempFilename);
			this.headers = new HeaderCollection();
			Build();
		}

		#region IPart メンバ

		public System.IO.Stream GetBodyStream()
		{
			System.IO.MemoryStream stream = new System.IO.MemoryStream();
			// The Base64 text is written with the writer's default charset, and NewLine makes the
			// final line break the mail newline.
			System.IO.StreamWriter writer = new System.IO.StreamWriter(stream, System.Text.Encoding.GetEncoding(MailWriter.DefaultCharset));
			writer.NewLine = MailDefaults.NewLine;
			// The file is read at this point, not at construction.
			writer.WriteLine(transfer.Encoding2CTEString(file.Data()));
			writer.Flush();
			// The stream is rewound so the caller reads from the start.
			stream.Position = 0;
			return stream;
		}

		#endregion

		void Build()
		{
			if (RFC2231Enable)
			{
				// In this mode Content-Type carries no name parameter, only the type and folding
				// whitespace.
				headers.Add("Content-Type", mimeType + ";" + MailDefaults.FoldingWhitespace);
				headers.Add("Content-Transfer-Encoding", transfer.Destination);
				headers.Add("Content-Disposition",
					"attachment;" + MailDefaults.FoldingWhitespace + Rfc2231Filename());
			}
			else
			{
				int division = 55;
				// The encoded pieces returned by HeaderEncode are joined with folding whitespace,
				// so a long name spans several header lines.
				string name = String.Join(MailDefaults.FoldingWhitespace, DRADETEC.Writer.Header.HeaderString.HeaderEncode(file.FileName, division));
				headers.Add("Content-Type", mimeType + ";" + MailDefaults.FoldingWhitespace + "name=\"" + name + "\"");
				headers.Add("Content-Transfer-Encoding", transfer.Destination);
				headers.Add("Content-Disposition", "attachment;" + MailDefaults.FoldingWhitespace + "filename=\"" + name + "\"");
			}
		}

		/// <summary>RFC2231形式（filename*=文字セット''%エンコード）のファイル名</summary>
		string Rfc2231Filename()
		{
			// QuotedPrintableEncoding with '%' as its escape character gives the %XX form. The
			// charset label matches JisEncoding, which is used for the bytes.
			ITransferTarget percent = new QuotedPrintableEncoding('%');
			return "filename*=" + MailDefaults.JisEncodingName + "''" + percent.ByteString2CTE(MailDefaults.JisEncoding.GetBytes(file.FileName));
		}

		private abstract class FileDataBase
		{
			public string FileName;
			public abstract byte[] Data();
		}

		class IOFile : FileDataBase
		{
			System.IO.FileInfo info;
			/// <summary>
			/// Only the name without its directory becomes FileName. FileInfo does not need the
			/// file to exist yet.
			/// </summary>
			public IOFile(string FileName)
			{
				info = new System.IO.FileInfo(FileName);
				this.FileName = info.Name;
			}
			public override byte[] Data()
			{
				// The whole file is read on every call, so it must exist and be readable when the
				// body is produced.
				using (System.IO.FileStream stream = new System.IO.FileStream(info.FullName, System.IO.FileMode.Open, System.IO.FileAccess.Read))
				using (System.IO.BinaryReader reader = new System.IO.BinaryReader(stream))
				{
					return reader.ReadBytes((int)stream.Length);
				}
			}
		}

		class BinaryData : FileDataBase
		{
			private byte[] data;
			public BinaryData(byte[] Data, string TempFilename)
			{
				this.FileName = TempFilename;
				this.data = Data;
			}
			public override byte[] Data()
			{
				// Returns the array given to the constructor.
				return data;
			}
		}
	}

}
