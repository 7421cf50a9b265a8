using System;
using System.Collections;

namespace DRADETEC.Writer.Header
{
	public class HeaderCollection : System.Collections.CollectionBase
	{
		public HeaderCollection()
		{
		}

		internal void Add( HeaderString Data )
		{
			HeaderString hstr = HeaderItem( Data.Name );
			if( hstr != null )
			{
				hstr.SetData( Data.Data );
			}
			else
			{
				this.List.Add( Data );
			}
		}

		public void Add( string Name, string Data )
		{
			this.Add( new HeaderString( Name, Data ) );
		}

		public DRADETEC.Writer.Header.HeaderString HeaderItem( string HeaderCode )
		{
			HeaderCode = HeaderCode.ToLower();

			foreach( DRADETEC.Writer.Header.HeaderString ops in this.List )
			{
				if( ops.LowerName.Equals( HeaderCode ) )
				{
					return ops;
				}
			}

			return null;
		}

		public string this[ string HeaderCode ]
		{
			get
			{
				HeaderCode = HeaderCode.ToLower();

				foreach( HeaderString ops in this.List )
				{
					if( ops.LowerName.Equals( HeaderCode ) )
					{
						return ops.Data;
					}
				}

				return null;
			}
		}
	}
}
