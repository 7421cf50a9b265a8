/*
 * 7bit transfer coding: bytes pass through unchanged both ways, and the string forms decode the
 * bytes as ASCII.
 */
using System.Text;

namespace Mail.Transfer
{
	internal class SevenBitEncoding:ITransferTarget
	{
		byte[] ITransferTarget.CTE2Encoding( byte[] data )
		{
			return data;
		}

		string ITransferTarget.ByteString2CTE( byte[] data )
		{
			return System.Text.Encoding.ASCII.GetString( data );
		}

		string ITransferTarget.Encoding2CTEString( byte[] data )
		{
			return System.Text.Encoding.ASCII.GetString( data );
		}

		byte[] ITransferTarget.Encoding2CTE( byte[] data )
		{
			return data;
		}

		string ITransferTarget.Destination
		{
			get{ return "7bit"; }
		}
	}
}
