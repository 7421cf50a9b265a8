using System;
using System.Text;

namespace DRADETEC
{
	/// <summary>
	/// メール処理で使う定数クラス
	/// </summary>
	internal class MailDefaults
	{
		private const string MailDa	= @"\w!#\$%&'\*\+\-/=\?\^_`\{\|\}\~";
		private const string Mail_add	= MailDa + @"\(\)\<\>\[\]:;@\.";
		private const string Mail_da	= "\"([" + Mail_add + @"]|\\ |\\""|\\\\)*""";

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

		private static string MailAddressPattern;

		static MailDefaults()
		{
			JisEncodingName		= "iso-2022-jp";
			JisEncoding			= System.Text.Encoding.GetEncoding( JisEncodingName );

			ShiftJisEncodingName			= "sjis";
			ShiftJisEncoding		= System.Text.Encoding.GetEncoding( "sjis" );

			MailAddressPattern = "^([_MAS_]+(\\.[_MAS_]+)*|_MASQ_)@[\\w-]+(\\.[\\w-]+)+";
			MailAddressPattern = MailAddressPattern.Replace( "_MAS_",
				@"\w!#\$%&'\*\+\-/=\?\^_`\{\|\}\~" );
			MailAddressPattern = MailAddressPattern.Replace( "_MASQ_",
				"\"([\\w!#\\$%&'\\*\\+\\-/=\\?\\^_`\\{\\|\\}\\~\\(\\)\\<\\>\\[\\]:;@\\.]|\\\\ |\\\\\"|\\\\\\\\)*\"" );
		}
	}
}
