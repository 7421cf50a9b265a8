/*
 * Holds one header field, its folded continuation lines and any later fields with the same name,
 * and decodes them into text on demand. The constructor splits "Name: value" at ':' through
 * MailDefaults.Split. AddValue appends continuation lines, and AppendHeader chains same-name
 * fields. Data joins the lines with LineJoinString, decodes them and appends RecordJoinString plus
 * the next field's Data, caching the result. The three setters change every later field in the
 * chain and clear their caches.
 */
using System;
using System.Text;
using System.Text.RegularExpressions;
using DRADETEC.Reader;
using Mail.Transfer;

namespace DRADETEC.Reader.Header
{
	/// <summary>
	/// ヘッダー文字列を扱う
	/// </summary>
	public class HeaderString
	{
		/// <summary>ヘッダー名</summary>
		private string _Name;
		/// <summary>小文字のヘッダー名</summary>
		private string _LowerCase;
		/// <summary>デコード済みデータ</summary>
		private string _CacheData;
		/// <summary>ヘッダーデータ</summary>
		private string[] _HeaderData;
		/// <summary>同じ名前の次のヘッダー</summary>
		private HeaderString _NextHeader;
		/// <summary>行の結合文字列</summary>
		private string _LineJoinString;
		/// <summary>レコードの結合文字列</summary>
		private string _RecordJoinString;
		/// <summary>デコードに使う文字セット</summary>
		private string _DecodeCharset;

		/// <summary>
		/// MimeHeaderから取得文字列の文字セットを
		/// 指定する
		/// 省略した場合はMimeHeader本体の文字列から取得する
		/// </summary>
		public string DecodeCharset
		{
			get {return _DecodeCharset;}
			set
			{
				_DecodeCharset = value;
				ResetCache();
				if(_NextHeader != null)
				{
					_NextHeader.DecodeCharset = value;
				}
			}
		}

		/// <summary>
		/// プロパティの値が改行で分離されている場合に結合した時の文字列を取得する
		/// デフォルト値は""
		/// </summary>
		public string LineJoinString
		{
			get {return _LineJoinString;}
			set
			{
				_LineJoinString = value;
				ResetCache();
				if(_NextHeader != null)
				{
					_NextHeader.LineJoinString = value;
				}
			}
		}

		/// <summary>
		/// 同じ名前の別のデータが見つかった時に、前のデータと結合して１つのデータとみなす
		/// 時に使う結合する文字列。
		/// デフォルト値は\t
		/// </summary>
		public string RecordJoinString
		{
			get {return _RecordJoinString;}
			set
			{
				_RecordJoinString = value;
				ResetCache();
				if(_NextHeader != null)
				{
					_NextHeader.RecordJoinString = value;
				}
			}
		}

		internal string LowerName
		{
			get
			{
				if(_LowerCase == null)
				{
					_LowerCase = _Name.ToLower();
				}
				return _LowerCase;
			}
		}

		/// <summary>
		/// HeaderStringの名前を取得する。　
		/// e.g. [Subject: 本文です]の時は"Subject"を返す。
		/// </summary>
		public string Name
		{
			get
			{
				return _Name;
			}
		}

		/// <summary>
		/// HeaderStringのデータを取得する。
		/// e.g. [Subject: 本文です]の時は"本文です"を返す。
		/// ただし、RecordJoinProperty及びLineJoinPropertyで結合したデータを返す
		/// </summary>
		public string Data
		{
			get
			{
				if(this._CacheData == null)
				{
					if(this._NextHeader == null)
					{
						// E.g. two Received fields "a" and "b" with the default joins give "a\tb".
						this._CacheData = 
							HeaderString.HeaderDecode(
								string.Join(_LineJoinString, this._HeaderData),
								this._DecodeCharset);
					}
					else
					{
						this._CacheData = 
							HeaderString.HeaderDecode(
								string.Join(_LineJoinString, this._HeaderData),
								this._DecodeCharset) +
							_RecordJoinString + this._NextHeader.Data;
					}
				}
				return _CacheData;
			}
		}

		/// <summary>
		/// HeaderStringの名前を除いた、データ部分を取得します
		/// このプロパティで取得するデータは、デコード処理されていない
		/// </summary>
		public string SourceData
		{
			get
			{
				if(this._NextHeader == null)
				{
					// Joins the same way as Data, but without decoding or caching.
					return string.Join(_LineJoinString, this._HeaderData);
				}
				else
				{
					return
						string.Join(_LineJoinString, this._HeaderData) +
						_RecordJoinString + this._NextHeader.SourceData;
				}
			}
		}

		/// <summary>
		/// 生成
		/// </summary>
		/// <param name="Source"></param>
		internal HeaderString(string Source)
		{
			this._LineJoinString = String.Empty;
			this._RecordJoinString = "\t";
			this._DecodeCharset = null;
			this._CacheData = null;
			this._NextHeader = null;
			this._LowerCase = null;
			this._HeaderData = new string[1];
			
			MailDefaults.Split(
				ref Source, ':',
				out _Name, out this._HeaderData[0]);
		}

		/// <summary>
		/// ヘッダーに追加する
		/// </summary>
		/// <param name="Source"></param>
		internal void AddValue(string Source)
		{
			string [] Temp = _HeaderData;
			// Each call copies the array into one a slot larger, keeping the line order.
			_HeaderData = new string[_HeaderData.Length + 1];
			Temp.CopyTo(_HeaderData,0);
			_HeaderData[_HeaderData.Length-1] =
				Source;
		}

		/// <summary>
		/// ヘッダーに追加する
		/// </summary>
		/// <param name="Source"></param>
		internal void AppendHeader(HeaderString Source)
		{
			// Walks to the end of the chain, so fields stay in the order they were added.
			if(this._NextHeader == null)
			{
				this._NextHeader = Source;
			}
			else
			{
				this._NextHeader.AppendHeader(Source);
			}
		}

		/// <summary>
		/// このインスタンスのキャッシュデータをリセットする
		/// </summary>
		private void ResetCache()
		{
			// Clears this field and every later one, because each field's Data includes all the
			// fields after it.
			this._CacheData = null;
			if(this._NextHeader != null)
			{
				this._NextHeader.ResetCache();
			}
		}

		/// <summary>
		/// 指定された文字列をデコードする。
		/// デコードに使用する文字コードはソース内から
		/// 取得する。
		/// </summary>
		/// <param name="Source">ヘッダ文字列</param>
		/// <returns>decode済みの文字列</returns>
		public static string HeaderDecode(string Source)
		{
			return(HeaderDecode(Source, null));
		}

		public static string HeaderDecode(string Source, string DecodeCharset)
		{
			// The replace below drops the blanks between two adjacent encoded words, e.g.
			// "=?a?B?x?= =?a?B?y?=" loses its middle space, while blanks next to plain text are
			// kept.
			string Result = string.Empty;
			//隣り合うエンコードワードの間の空白は無視する（RFC2047）
			Source = Regex.Replace(Source, MatchCharset + "[ \t]+(?=" + MatchCharset + ")", "$1");

			// Regex.Split keeps the captured encoded words, so the pieces alternate between plain
			// text and whole =?charset?encoding?text?= words.
			foreach(string Raw in MatchCharset.Split(Source))
			{
				if(Raw.Length == 0)
				{
					continue;
				}
				else if(Raw.StartsWith("=?") == false)
				{
					Result += 
						MailDefaults.JisEncoding.GetString(
							Encoding.ASCII.GetBytes(Raw));
					continue;
				}

				//=? ******* ? **** ? ***** ?=
				string [] SplitQ = 
					Raw.Split(new char[]{'?'});
				// A captured encoded word splits into five pieces, e.g. "=?utf-8?B?abc?=" gives
				// "=", "utf-8", "B", "abc" and "=". Fewer than four pieces comes only from plain
				// text starting with "=?", such as "=?x", which is kept as it is.
				if(SplitQ.Length < 4)
				{
					Result += Raw;
					continue;
				}
				
				string CharSet;
				if(DecodeCharset != null)
				{
					// A DecodeCharset that has been set overrides the charset each encoded word
					// declares.
					CharSet = DecodeCharset;
				}
				else
				{
					CharSet = SplitQ[1];
				}
				string CodeString = SplitQ[2];
				string Data = SplitQ[3];
				
				//デコード初期化
				ITransferTarget Method;
				switch(CodeString.ToLower())
				{
					case "b":
						Method = new Base64Encoding();
						break;

					case "q":
						Method = new QuotedPrintableEncoding();
						// In Q encoding an underscore stands for a space, so it is replaced before
						// quoted-printable decoding.
						Data = Data.Replace('_', ' ');
						break;

					default:
						Method = new UnknownEncoding();
						break;
				}

				// The raw encoded word is passed as the fallback, so an unknown charset leaves it
				// undecoded in the result.
				Result += 
					TextDecoder.Decode(
						CharSet,
						Method.CTE2Encoding(Encoding.ASCII.GetBytes(Data)), 
						Raw);
			}

			return(Result);		//decode済みのデータか、ソースのデータが返される
		}

		/// <summary>
		/// 文字集合を取得する正規表現
		/// </summary>
		private static Regex MatchCharset = 
			new Regex("(=\\?[^\\?]*\\?[^\\?]*\\?[^\\?]*\\?=)",
			RegexOptions.Compiled);
	}
}
