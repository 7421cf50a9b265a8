/*
 * Groups split header-parameter parts by name, ignoring letter case, and returns each name's
 * joined value or a default.
 */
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

		/// <summary>
		/// パラメータの一部分を名前ごとにまとめて追加する
		/// </summary>
		public void Add( string Name, ParameterPart Part )
		{
			// A repeated name adds its part to the existing entry, where HeaderParameter sorts it
			// by Order.
			HeaderParameter param = Find( Name );
			if( param == null )
			{
				param = new HeaderParameter( Name );
				this._HeaderArray.Add( param );
			}
			param.AddPart( Part );
		}

		/// <summary>
		/// 名前のパラメータ値を返す。無い時は Default を返す
		/// </summary>
		public string Add( string Name, string Default )
		{
			// This Add overload only reads: it returns the joined value, or Default when the name
			// was never added.
			HeaderParameter param = Find( Name );
			return param == null ? Default : param.GetValue();
		}

		private HeaderParameter Find( string Name )
		{
			foreach( HeaderParameter param in this._HeaderArray )
			{
				if( param.Name == Name.ToLower() )
					return param;
			}
			return null;
		}
	}
}
