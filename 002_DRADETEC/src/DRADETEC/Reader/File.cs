/*
 * Holds one MIME attachment as its still-encoded bytes and decodes them on first use. The
 * constructor picks a decoder from the transfer encoding named in the ContentType and reads the
 * stream. FileSize, GetData and FileSave all call Decoding first, which replaces the encoded bytes
 * with a MemoryStream of decoded data. FileCollection is a typed list of these objects that only
 * this assembly fills.
 */
using System;
using System.IO;
using System.Text;
using Mail.Transfer;
using DRADETEC.Reader;

namespace DRADETEC.Reader
{
	/// <summary>
	/// File情報のコレクション
	/// </summary>
	public class FileCollection : System.Collections.CollectionBase
	{
		/// <summary>
		/// 生成
		/// </summary>
		internal FileCollection() {}
		/// <summary>
		/// Fileを追加
		/// </summary>
		/// <param name="file"></param>
		internal void AddFile(File file)
		{
			List.Add(file);
		}
		/// <summary>
		/// Fileを追加
		/// </summary>
		/// <param name="files"></param>
		internal void AddFiles(FileCollection files)
		{
			foreach(File Info in files)
			{
				List.Add(Info);
			}
		}

		/// <summary>
		/// インデックスを指定してFileを取得
		/// </summary>
		public File this[int index]
		{ 
			get { return (File) List[index]; } 
		}
	}

	/// <summary>
	/// Mime Fileを扱う
	/// </summary>
	public class File
	{
		/// <summary>デコードしたファイルデータ</summary>
		private MemoryStream _DecodeData;
		/// <summary>エンコードデータ</summary>
		private ITransferTarget _Encoding;
		/// <summary>変換データ</summary>
		private byte[] _EncodeData;
		/// <summary>ファイル名</summary>
		private string _FileName;

		/// <summary>
		/// コンストラクタ
		/// </summary>
		/// <param name="fs">ファイルストリーム</param>
		/// <param name="ct">ContentType</param>
		internal File( Stream fs, Header.ContentType ct )
		{
			this._FileName = ct.FileName;
			// Matched case-insensitively; any other value gets UnknownEncoding.
			switch(ct.Encoding.ToLower())
			{
				case "base64":
					this._Encoding = new Base64Encoding();
					break;

				case "quoted-printable":
					this._Encoding = new QuotedPrintableEncoding();
					break;

				default:
					this._Encoding = new UnknownEncoding();
					break;
			}
			BinaryReader br = new BinaryReader( fs );
			// Reads from the stream's current position, up to its Length bytes.
			this._EncodeData = br.ReadBytes( ( int )fs.Length );
		}

		/// <summary>
		/// ファイル名
		/// </summary>
		public string FileName
		{
			get { return _FileName; }
		}

		/// <summary>
		/// デコードしたサイズ
		/// </summary>
		public int FileSize
		{
			get
			{
				Decoding();
				return (int)_DecodeData.Length;
			}
		}

		/// <summary>
		/// Decode
		/// </summary>
		/// <param name="Start"></param>
		/// <param name="Length"></param>
		/// <returns></returns>
		public byte[] GetData( int Start, int Length )
		{
			Decoding();
			BinaryReader Reader = new BinaryReader( _DecodeData );
			// Reads from the shared decoded stream. Near the end, fewer than Length bytes come
			// back, and a Start past the end gives an empty array.
			Reader.BaseStream.Position = Start;
			return Reader.ReadBytes( Length );
		}

		private void Decoding()
		{
			if(_DecodeData == null)
			{
				_DecodeData = new MemoryStream(_Encoding.CTE2Encoding(_EncodeData));
				// The encoded copy is dropped after decoding, so Decoding does its work only once.
				_EncodeData = null;
			}
		}

		/// <summary>
		/// Decodeしたデータをファイルに出力
		/// </summary>
		/// <param name="Path"></param>
		public void FileSave( string Path )
		{
			FileSave( Path, _FileName );
		}

		/// <summary>
		/// Decodeしたデータをファイルに出力
		/// </summary>
		public void FileSave( string Path, string FileName )
		{
			// An empty Path fails here, before the try block, so that exception is not rewrapped.
			if( Path.Substring( Path.Length-1, 1 ) != "\\" )
				Path += "\\";

			FileStream fs = null;
			try
			{
				string BaseFolder = System.IO.Path.GetFullPath( Path );
				string FullName = System.IO.Path.GetFullPath( Path + FileName );
				// Keeps the output inside Path. A name that resolves elsewhere, e.g. "..\a.bin",
				// or to the folder itself is refused.
				if( !FullName.StartsWith( BaseFolder, StringComparison.OrdinalIgnoreCase ) ||
					FullName.Length == BaseFolder.Length )
					throw new Exception( "ファイル展開エラー", null );

				fs = new FileStream( FullName, FileMode.Create );
				BinaryWriter bw = new BinaryWriter( fs );
				Decoding();
				bw.Write( _DecodeData.ToArray() );
			}
			catch( System.SystemException )
			{
				// Any system error, such as an I/O or path error, becomes one generic exception.
				// The exception thrown above is not a SystemException, so it passes through
				// unchanged.
				throw new Exception( "ファイル展開エラー", null );
			}
			finally
			{
				if( fs != null )
					fs.Close();
			}
		}
	}
}
