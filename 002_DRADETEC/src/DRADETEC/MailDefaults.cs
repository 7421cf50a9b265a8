/*
 * Holds shared mail settings: the ISO-2022-JP and Shift_JIS encodings, the tab used when folding
 * headers, CRLF, and an e-mail address regex. The static constructor assembles that regex from the
 * character-class constants. Split cuts a header line into name and value.
 */
using System;
using System.Text;

namespace DRADETEC
{
	/// <summary>
	/// メール処理で使う定数クラス
	/// </summary>
	internal class MailDefaults
	{
		/// <summary>
		/// Characters allowed in an unquoted local-part atom. They are spliced into a regex
		/// character class, so each special one is backslash-escaped.
		/// </summary>
		private const string AtomCharacters	= @"\w!#\$%&'\*\+\-/=\?\^_`\{\|\}\~";
		private const string QuotedCharacters	= AtomCharacters + @"\(\)\<\>\[\]:;@\.";
		/// <summary>
		/// A quoted local part: any mix of the quoted characters or the escapes backslash-space,
		/// backslash-quote and double backslash, between double quotes.
		/// </summary>
		private const string QuotedString	= "\"([" + QuotedCharacters + @"]|\\ |\\""|\\\\)*""";

		internal static string JisEncodingName;		// iso-2022-jp で使う変数
		internal static Encoding JisEncoding;		// iso-2022-jpエンコーディング

		internal static string ShiftJisEncodingName;		// ShiftJISで使う変数
		internal static Encoding ShiftJisEncoding;		// ShiftJISエンコーディング

		/// <summary>
		/// Tabを表す文字
		/// </summary>
		internal static string FoldingWhitespace = "\t";

		/// <summary>
		/// メッセージに付ける改行コード
		/// </summary>
		internal static string NewLine = "\r\n";

		internal static string MailAddressPattern;

		/// <summary>
		/// ヘッダー行を最初の区切り文字で名前と値に分ける（名前は前後、値は先頭の空白を除く）
		/// </summary>
		internal static void Split( ref string Source, char Separator, out string Name, out string Value )
		{
			// Only the first separator counts, so "Subject: a:b" split on ':' gives the name
			// "Subject" and the value "a:b". Without a separator the whole trimmed line becomes
			// the name and the value is empty.
			int index = Source.IndexOf( Separator );
			if( index < 0 )
			{
				Name = Source.Trim();
				Value = string.Empty;
				return;
			}
			Name = Source.Substring( 0, index ).Trim();
			Value = Source.Substring( index + 1 ).TrimStart( ' ', '\t' );
		}

		static MailDefaults()
		{
			JisEncodingName		= "iso-2022-jp";
			JisEncoding			= System.Text.Encoding.GetEncoding( JisEncodingName );

			ShiftJisEncodingName			= "sjis";
			ShiftJisEncoding		= System.Text.Encoding.GetEncoding( ShiftJisEncodingName );

			// The placeholders are replaced below. The local part is either dot-separated atoms or
			// one quoted string, and the domain needs at least one dot between labels of word
			// characters or hyphens. Only the start of the pattern is anchored.
			MailAddressPattern = "^([_MAS_]+(\\.[_MAS_]+)*|_MASQ_)@[\\w-]+(\\.[\\w-]+)+";
			MailAddressPattern = MailAddressPattern.Replace( "_MAS_",
				AtomCharacters );
			MailAddressPattern = MailAddressPattern.Replace( "_MASQ_",
				QuotedString );
		}
	}
}
