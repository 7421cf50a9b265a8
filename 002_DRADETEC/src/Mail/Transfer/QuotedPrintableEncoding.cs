/*
 * Quoted-printable transfer coding with a configurable escape character, '=' by default. Encoding
 * keeps ASCII letters, digits and '.', writes every other byte as the escape plus two uppercase
 * hex digits, and then restores encoded CRLF pairs as real line breaks. Decoding reverses the hex
 * escapes and drops soft line breaks.
 */
using System;
using System.Text;

namespace Mail.Transfer
{
	internal class QuotedPrintableEncoding:ITransferTarget
	{
		/// <summary>
		/// 16進文字から値への変換マップ
		/// </summary>
		private static readonly byte[] BYTE_MAP = new byte[256];
		private char qp_character;

		/// <summary>
		/// Upper- and lower-case hex digits map to the same value; every other byte maps to 0.
		/// </summary>
		static QuotedPrintableEncoding()
		{
			// 変換マップを生成する。
			BYTE_MAP[48 /* '0' */] = 0;
			BYTE_MAP[49 /* '1' */] = 1;
			BYTE_MAP[50 /* '2' */] = 2;
			BYTE_MAP[51 /* '3' */] = 3;
			BYTE_MAP[52 /* '4' */] = 4;
			BYTE_MAP[53 /* '5' */] = 5;
			BYTE_MAP[54 /* '6' */] = 6;
			BYTE_MAP[55 /* '7' */] = 7;
			BYTE_MAP[56 /* '8' */] = 8;
			BYTE_MAP[57 /* '9' */] = 9;
			BYTE_MAP[65 /* 'A' */] = 10;
			BYTE_MAP[66 /* 'B' */] = 11;
			BYTE_MAP[67 /* 'C' */] = 12;
			BYTE_MAP[68 /* 'D' */] = 13;
			BYTE_MAP[69 /* 'E' */] = 14;
			BYTE_MAP[70 /* 'F' */] = 15;
			BYTE_MAP[97 /* 'a' */] = 10;
			BYTE_MAP[98 /* 'b' */] = 11;
			BYTE_MAP[99 /* 'c' */] = 12;
			BYTE_MAP[100 /* 'd' */] = 13;
			BYTE_MAP[101 /* 'e' */] = 14;
			BYTE_MAP[102 /* 'f' */] = 15;
		}

		public QuotedPrintableEncoding( char ControlChar )
		{
			this.qp_character = ControlChar;
		}

		public QuotedPrintableEncoding()
		{
			this.qp_character = '=';
		}

		byte[] ITransferTarget.CTE2Encoding( byte[] data )
		{
			// Output is never longer than the input, so a buffer of input length is enough; it is
			// trimmed at the end.
			byte[] buff = new byte[data.Length];
			int counter = 0;

			byte cntchr = System.Convert.ToByte( this.qp_character );

			int i;
			for( i=0; i<data.Length; i++ )
			{
				if( data[i] ==  cntchr)
				{
					// An escape with fewer than two bytes after it, or one followed by CRLF (a
					// soft line break), produces no byte, because the decrement cancels the
					// increment below. Both cases skip two bytes.
					if( data.Length <= (i+2) || ( data[i+1] == 13 && data[i+2] == 10 ) )
					{
						counter--;
					}
					else
					{
						// The two hex digits combine high then low: "=3D" gives 3*16+13 = 61.
						buff[counter] = (byte)( BYTE_MAP[data[i+1]] * 16 + BYTE_MAP[data[i+2]] );
					}

					i+=2;
				}
				else
				{
					buff[counter] = data[i];
				}

				counter++;
			}

			byte[] retData = new Byte[counter];
			for( int j=0; j<counter; j++ )
			{
				retData[j] = buff[j];
			}

			return retData;
		}

		string ITransferTarget.ByteString2CTE( byte[] data )
		{
			System.Text.StringBuilder enctemp = new System.Text.StringBuilder();

			byte cntchr = System.Convert.ToByte( this.qp_character );

			foreach( byte a in data )
			{
				if( (48 <= a && a <= 57 ) || ( 65 <= a && a <= 90 ) || ( 97 <= a && a <= 122 ) || a == 46 /* '.' */ )
				{
					// An alphanumeric escape character is itself escaped, so decoding cannot
					// mistake it for an escape.
					if( a != cntchr )
					{
						enctemp.Append( System.Convert.ToChar( a ) );
						continue;
					}
				}

				// A space becomes "=20" and a CR becomes "=0D".
				enctemp.Append( this.qp_character + a.ToString( "x2" ).ToUpper() );
			}

			return enctemp.ToString();
		}

		string ITransferTarget.Encoding2CTEString( byte[] data )
		{
			string retString = ((ITransferTarget)this).ByteString2CTE( data );
			// Line breaks are kept as real CRLF instead of "=0D=0A", so text lines stay lines.
			retString = retString.Replace( "=0D=0A", "\r\n" );

			return retString;
		}

		byte[] ITransferTarget.Encoding2CTE( byte[] data )
		{
			string str = ((ITransferTarget)this).Encoding2CTEString( data );
			return System.Text.Encoding.ASCII.GetBytes( str );
		}

		string ITransferTarget.Destination
		{
			get{ return "quoted-printable"; }
		}
	}
}
