/*
 * Builds a single text/plain MIME part. Setting Charset writes the Content-Type header, and
 * setting ContentTransferEncoding picks an ITransferTarget and writes Content-Transfer-Encoding.
 * GetBodyStream encodes MainText with the charset's encoding and then with that transfer target.
 * Auto lets the charset decide: base64 for Shift_JIS and UTF-8, 7bit otherwise. Headers are
 * overwritten by name, so changing either property later replaces the earlier header rather than
 * adding a second one.
 */
using System;
using System.IO;
using System.Text;
using Mail.Transfer;
using DRADETEC.Writer.Header;

namespace DRADETEC.Writer
{
	/// <summary>
	/// プレーンテキストメッセージを作る
	/// </summary>
	public class TextPart:IPart
	{
		string mMainText;
		Charsets mCharset;
		/// <summary>
		/// Transfer encoder used by GetBodyStream. It is assigned by the ContentTransferEncoding
		/// setter and, under Auto, again by the Charset setter.
		/// </summary>
		ITransferTarget mTransferEncoding;
		ContentTransferEncodings mContentTransferEncoding;
		HeaderCollection mHeaders;

		/// <summary>
		/// contentのトランスファーエンコーディングを指定します。
		/// </summary>
		public ContentTransferEncodings ContentTransferEncoding
		{
			get{ return this.mContentTransferEncoding; }
			set
			{
				this.mContentTransferEncoding = value;

				switch( this.mContentTransferEncoding )
				{
					case ContentTransferEncodings.Bit7:
						this.mTransferEncoding = new SevenBitEncoding();
						break;
					case ContentTransferEncodings.Bit8:
						this.mTransferEncoding = new EightBitEncoding();
						break;
					case ContentTransferEncodings.BASE64:
						this.mTransferEncoding = new Base64Encoding();
						break;
					case ContentTransferEncodings.QuotedPrintable:
						this.mTransferEncoding = new QuotedPrintableEncoding();
						break;
					// Auto resolves from the charset already set; for example, UTF8 gives
					// Base64Encoding and the header value "base64".
					case ContentTransferEncodings.Auto:
						this.mTransferEncoding = this.ContentTypeToDefaultCTEConvert( this.mCharset );
						break;
				}

				this.mHeaders.Add( "Content-Transfer-Encoding",   this.mTransferEncoding.Destination );
			}
		}

		/// <summary>
		/// このパート用のRFC822ヘッダを取得する
		/// </summary>
		public HeaderCollection Headers
		{
			get{ return this.mHeaders; }
		}

		/// <summary>
		/// メインテキストを取得・設定する
		/// </summary>
		public string MainText
		{
			get{ return this.mMainText; }
			set{ this.mMainText = value; }
		}

		/// <summary>
		/// 文章のcharsetを取得・設定する
		/// </summary>
		public Charsets Charset
		{
			get{ return this.mCharset; }
			set
			{
				this.mCharset = value;

				switch( this.mCharset )
				{
					case Charsets.ShiftJIS:
						this.mHeaders.Add( "Content-Type", "text/plain;" + MailDefaults.FoldingWhitespace + "charset=Shift_JIS" );
						break;
					case Charsets.UTF8:
						this.mHeaders.Add( "Content-Type", "text/plain;" + MailDefaults.FoldingWhitespace + "charset=utf-8" );
						break;
					default:
						this.mHeaders.Add( "Content-Type", "text/plain;" + MailDefaults.FoldingWhitespace + "charset=iso-2022-jp" );
						break;
				}

				// Under Auto, a charset change must re-pick the encoder too: switching from JIS to
				// ShiftJIS changes the header from 7bit to base64.
				if( this.mContentTransferEncoding == ContentTransferEncodings.Auto )
				{
					this.mTransferEncoding = this.ContentTypeToDefaultCTEConvert( this.mCharset );
					this.mHeaders.Add( "Content-Transfer-Encoding", this.mTransferEncoding.Destination );
				}
			}
		}

		/// <summary>
		/// TextPart クラスの新しいインスタンスを初期化します。
		/// </summary>
		public TextPart():this( string.Empty, Charsets.JIS, ContentTransferEncodings.Auto )
		{
		}

		/// <summary>
		/// TextPart クラスの新しいインスタンスを初期化します。
		/// </summary>
		/// <param name="Text">本文のテキストを指定します。</param>
		public TextPart( string Text ):this( Text, Charsets.JIS, ContentTransferEncodings.Auto )
		{
		}

		/// <summary>
		/// TextPart クラスの新しいインスタンスを初期化します。
		/// </summary>
		/// <param name="Text">本文のテキストを指定します。</param>
		/// <param name="Charset">文章のcharsetを指定します。</param>
		public TextPart( string Text, Charsets Charset ):this( Text, Charset, ContentTransferEncodings.Auto )
		{
		}

		/// <summary>
		/// TextPart クラスの新しいインスタンスを初期化します。
		/// </summary>
		/// <param name="Text">本文のテキストを指定します。</param>
		/// <param name="Charset">文章のcharsetを指定します。</param>
		/// <param name="ContentTransferEncoding">contentのトランスファーエンコーディングを指定します。</param>
		public TextPart( string Text, Charsets Charset, ContentTransferEncodings ContentTransferEncoding )
		{
			this.mMainText = Text;
			// The header collection must exist before the setters run. Charset is assigned before
			// ContentTransferEncoding so that Auto can read the chosen charset.
			this.mHeaders = new HeaderCollection();
			this.Charset = Charset;
			this.ContentTransferEncoding = ContentTransferEncoding;
		}

		/// <summary>
		/// パートの開始から終わりまでの送信用の文字列データが読み込めるストリームを返します。
		/// </summary>
		/// <returns>パートの開始から終わりまでの送信用の文字列データが読み込めるストリーム</returns>
		public System.IO.Stream GetBodyStream()
		{
			System.IO.MemoryStream stBody	= new System.IO.MemoryStream();
			Encoding encBody;

			// The byte encoding mirrors the Content-Type header: any charset other than ShiftJIS
			// and UTF8 is sent as iso-2022-jp, matching the default branch of the Charset setter.
			switch( mCharset )
			{
				case Charsets.ShiftJIS:
					encBody		= Encoding.GetEncoding( "sjis" );
					break;
				case Charsets.UTF8:
					encBody		= Encoding.GetEncoding( "utf-8" );
					break;
				default:
					encBody		= Encoding.GetEncoding( "iso-2022-jp" );
					break;
			}

			System.IO.BinaryWriter bwBody	= new System.IO.BinaryWriter( stBody );
			// BinaryWriter.Write(byte[]) writes the raw bytes with no length prefix, so the stream
			// holds exactly the transfer-encoded body.
			bwBody.Write( this.mTransferEncoding.Encoding2CTE( encBody.GetBytes( mMainText ) ) );
			bwBody.Flush();
			// The stream is rewound so the caller reads from the start. The writer is not disposed
			// because disposing it would also close the memory stream.
			stBody.Position	= 0;

			return stBody;
		}

		/// <summary>
		/// このメソッドは、Contentのcharsetから、Content-Transfer-Encodingを自動的に決定するために使われます。
		/// </summary>
		/// <param name="charset">チェックするタイプを渡します</param>
		/// <returns>ITransferTarget</returns>
		private ITransferTarget ContentTypeToDefaultCTEConvert( Charsets charset )
		{
			// ISO-2022-JP text is 7-bit and goes as-is; the 8-bit charsets are Base64-wrapped.
			switch( charset )
			{
				case Charsets.ShiftJIS:
				case Charsets.UTF8:
					return new Base64Encoding();

				default:
					return new SevenBitEncoding();
			}
		}
	}
}
