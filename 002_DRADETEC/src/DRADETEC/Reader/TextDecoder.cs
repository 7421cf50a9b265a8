using System;
using System.Text;

namespace DRADETEC.Reader
{
	internal class TextDecoder
	{
		public TextDecoder()
		{
		}

		/// <summary>
		/// 指定の文字セットでデータを文字列に変換する
		/// 未知の文字セットの時は Fallback を返す（Fallback が null なら iso-2022-jp で変換する）
		/// </summary>
		/// <param name="Charset">文字セット名</param>
		/// <param name="Data">変換するデータ</param>
		/// <param name="Fallback">変換できない時に返す文字列</param>
		internal static string Decode( string Charset, byte[] Data, string Fallback )
		{
			Encoding enc;
			try
			{
				enc = Encoding.GetEncoding( Charset );
			}
			catch( ArgumentException )
			{
				if( Fallback != null )
					return Fallback;
				enc = MailDefaults.JisEncoding;
			}
			return enc.GetString( Data );
		}
	}
}
