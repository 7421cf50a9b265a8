/*
 * Base64 transfer coding. Encoding wraps the output into CRLF-ended lines of at most 76
 * characters; decoding strips line breaks before converting.
 */
using System;
using System.Text;

namespace Mail.Transfer
{
	internal class Base64Encoding:ITransferTarget
	{
		byte[] ITransferTarget.CTE2Encoding( byte[] data )
		{
			string encoded = System.Text.Encoding.ASCII.GetString( data );
			encoded = encoded.Replace( "\r", "" ).Replace( "\n", "" );

			if( encoded.Length == 0 )
			{
				return new Byte[0];
			}

			// Trailing characters are dropped until the length is a multiple of 4, so 10
			// characters decode as their first 8.
			while( (encoded.Length % 4) != 0 )
			{
				encoded = encoded.Substring( 0, encoded.Length - 1 );
			}

			try
			{
				return System.Convert.FromBase64String( encoded );
			}
			catch
			{
				// Input that is still not valid Base64 is returned as its ASCII bytes instead of
				// throwing.
				return System.Text.Encoding.ASCII.GetBytes( encoded );
			}
		}

		string ITransferTarget.ByteString2CTE( byte[] data )
		{
			return System.Convert.ToBase64String( data );
		}

		string ITransferTarget.Encoding2CTEString( byte[] data )
		{
			System.Text.StringBuilder retString = new System.Text.StringBuilder();
			string enc = System.Convert.ToBase64String( data );

			// 100 Base64 characters become a 76-character line and a 24-character line, each
			// ending in CRLF; empty data gives an empty string.
			for( int i=0; i<enc.Length; i+=76 )
			{
				if( enc.Length - i < 76 )
				{
					retString.Append( enc.Substring( i ) );
					retString.Append( "\r\n" );
				}
				else
				{
					retString.Append( enc.Substring( i, 76 ) );
					retString.Append( "\r\n" );
				}
			}

			return retString.ToString();
		}

		byte[] ITransferTarget.Encoding2CTE( byte[] data )
		{
			return System.Text.Encoding.ASCII.GetBytes( ((ITransferTarget)this).Encoding2CTEString( data ) );
		}

		string ITransferTarget.Destination
		{
			get{ return "base64"; }
		}
	}
}
