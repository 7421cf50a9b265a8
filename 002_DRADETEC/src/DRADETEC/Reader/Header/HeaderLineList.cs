using System.Collections;

namespace DRADETEC.Reader.Header
{
	internal class HeaderLineList
	{
		/// <summary>読み取ったヘッダーデータ</summary>
		private ArrayList _HeaderArray;

		/// <summary>
		/// Headerの初期化
		/// </summary>
		public HeaderLineList()
		{
			this._HeaderArray = new ArrayList();
		}
	}
}
