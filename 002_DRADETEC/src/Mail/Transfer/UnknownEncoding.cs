/*
 * Coding for an unrecognised transfer encoding: decoding returns the bytes unchanged, every
 * encoding method throws, and Destination is the text "null".
 */
using System;

namespace Mail.Transfer
{
	internal class UnknownEncoding:ITransferTarget
	{
		byte[] ITransferTarget.CTE2Encoding( byte[] data )
		{
			return data;
		}

		string ITransferTarget.ByteString2CTE( byte[] data )
		{
			throw new Exception( "未知のエンコード方式です" );
		}

		string ITransferTarget.Encoding2CTEString( byte[] data )
		{
			throw new Exception( "未知のエンコード方式です" );
		}

		byte[] ITransferTarget.Encoding2CTE( byte[] data )
		{
			throw new Exception( "未知のエンコード方式です" );
		}

		string ITransferTarget.Destination
		{
			get{ return "null"; }
		}
	}
}
