/*
 * Collects the numbered pieces of one header parameter, keeps them sorted by Order and joins them
 * into a single string. When the first piece is marked encoded, all pieces are %-decoded into one
 * byte buffer in the charset'language'data form of RFC 2231. That buffer becomes text with the
 * charset named there, iso-2022-jp by default. Otherwise each piece goes through
 * HeaderString.HeaderDecode.
 */
using System;
using System.Collections;
using System.IO;
using System.Text.RegularExpressions;
using Mail.Transfer;

namespace DRADETEC.Reader.Header
{
	/// <summary>
	/// 分割されているヘッダーをマージして保存する
	/// </summary>
	internal class HeaderParameter
	{
		/// <summary>HEADER名</summary>
		public readonly string Name;
		/// <summary>分割されたパラメータ</summary>
		private ArrayList _Params;

		/// <summary>
		/// 生成
		/// </summary>
		/// <param name="Name">HEADER名</param>
		public HeaderParameter( string Name )
		{
			this.Name = Name.ToLower();
			this._Params = new ArrayList();
		}

		/// <summary>
		/// パラメータを追加する
		/// </summary>
		/// <param name="Part"></param>
		public void AddPart( ParameterPart Part )
		{
			for(int index = 0; index < this._Params.Count; index ++)
			{
				// Inserted before the first part with a greater Order, so the list stays sorted
				// and equal Orders keep their arrival order; e.g. Orders 2, 0, 1 end as 0, 1, 2.
				if( Part.Order < ( (ParameterPart)this._Params[index] ).Order )
				{
					this._Params.Insert( index, Part );
					return;
				}
			}
			//ここに来たら、挿入する位置は見つからなかった
			this._Params.Add( Part );
		}

		/// <summary>
		/// ヘッダーを結合して返す
		/// </summary>
		/// <returns></returns>
		public string GetValue()
		{
			string Result = string.Empty;
			string UseCode = "iso-2022-jp";
			string Language = "jp";

			if( this._Params.Count == 0 )
				return string.Empty;

			if( ( (ParameterPart)this._Params[0] ).IsEncoded )
			{
				string[] Values = new string[this._Params.Count];
				for(int index = 0; index < Values.Length; index ++)
				{
					Values[index] = ( (ParameterPart)this._Params[index] ).Value;
				}
				Result = DecodeParameterValue( Values, ref UseCode, ref Language );
			}
			else
			{
				// 文字コードのパターンがないので
				// そのまま文字列を後ろに繋げるだけ
				foreach( ParameterPart Part in this._Params )
				{
					Result += HeaderString.HeaderDecode( Part.Value );
				}
			}

			return Result;
		}

		/// <summary>
		/// %でエンコードされた文字列を指定の文字コードで変換します
		/// </summary>
		/// <param name="Source"></param>
		/// <param name="Code"></param>
		/// <param name="Language"></param>
		/// <returns></returns>
		static private string DecodeParameterValue( string[] Source, ref string Code, ref string Language )
		{
			// Three forms match: data alone, charset'data and charset'language'data. A value with
			// more quotes fails to match and is returned as it stands, and the pieces after it are
			// dropped.
			const string CodeMatch =
				"^(((?<DATA>[^']*))|((?<CODE>[^']*)'(?<DATA>[^']*))|((?<CODE>[^']*)'(?<LANG>[^']*)'(?<DATA>[^']*)))$";
			Regex match = new Regex( CodeMatch );
			string UseCode = Code;
			MemoryStream MeStream = new MemoryStream();

			foreach( string s in Source )
			{
				Match mat = match.Match( s );
				if( !mat.Success )
					return s;
				byte[] DecodeData = System.Text.Encoding.ASCII.GetBytes( mat.Groups[ "DATA" ].Value );
				ITransferTarget decoder = new QuotedPrintableEncoding( '%' );
				byte[] Result = decoder.CTE2Encoding( DecodeData );
				MeStream.Write( Result, 0, Result.Length );
				// A charset named by a later piece replaces an earlier one, and the bytes of all
				// pieces are decoded together with the last charset found.
				if( mat.Groups[ "CODE" ].Value.Length != 0 )
				{
					UseCode = mat.Groups[ "CODE" ].Value;
					Code = UseCode;
				}
			}
			return System.Text.Encoding.GetEncoding( UseCode ).GetString( MeStream.ToArray() );
		}
	}
}
