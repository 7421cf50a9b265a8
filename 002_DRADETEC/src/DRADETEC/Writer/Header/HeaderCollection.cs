/*
 * Ordered list of header name/value pairs, looked up by lower-cased name. Adding an existing name
 * overwrites its value in place, so each name appears once and keeps its first position.
 */
using System;
using System.Collections;

namespace DRADETEC.Writer.Header
{
	public class HeaderCollection : System.Collections.CollectionBase
	{
		public HeaderCollection()
		{
		}

		/// <summary>
		/// Adding Content-Type twice, for example, leaves one entry holding the second value.
		/// </summary>
		internal void Add( HeaderString Data )
		{
			HeaderString existing = HeaderItem( Data.Name );
			if( existing != null )
			{
				existing.SetData( Data.Data );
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

			foreach( DRADETEC.Writer.Header.HeaderString header in this.List )
			{
				if( header.LowerName.Equals( HeaderCode ) )
				{
					return header;
				}
			}

			return null;
		}

		public string this[ string HeaderCode ]
		{
			get
			{
				HeaderCode = HeaderCode.ToLower();

				foreach( HeaderString header in this.List )
				{
					if( header.LowerName.Equals( HeaderCode ) )
					{
						return header.Data;
					}
				}

				return null;
			}
		}
	}
}
