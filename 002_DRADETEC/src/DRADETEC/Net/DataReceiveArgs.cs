using System;

namespace DRADETEC.Net
{
	/// <summary>
	/// Receiveした時のイベントデータ
	/// </summary>
	public class DataReceiveArgs : System.EventArgs
	{
		/// <summary>
		/// 読み込んだサイズを返す
		/// </summary>
		public readonly int ReadLength;

		/// <summary>
		/// DataReceiveArgs クラスの新しいインスタンスを初期化します。
		/// </summary>
		/// <param name="ReadLength">読み込んだサイズを渡す</param>
		public DataReceiveArgs( int ReadLength )
		{
			this.ReadLength	= ReadLength;
		}
	}
}
