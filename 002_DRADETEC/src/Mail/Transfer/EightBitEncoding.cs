/*
 * 8bit transfer coding: bytes pass through unchanged both ways, while the string forms are not
 * supported and throw.
 */
using System;

namespace Mail.Transfer
{
	internal class EightBitEncoding:ITransferTarget
	{
		byte[] ITransferTarget.CTE2Encoding( byte[] data )
		{
			return data;
		}

		string ITransferTarget.ByteString2CTE( byte[] data )
		{
			throw new Exception( "8Bitでのエンコードは処理できません。" );
		}

		string ITransferTarget.Encoding2CTEString( byte[] data )
		{
			throw new Exception( "8Bitでのエンコードは処理できません。" );
		}

		byte[] ITransferTarget.Encoding2CTE( byte[] data )
		{
			return data;
		}

		string ITransferTarget.Destination
		{
			get{ return "8bit"; }
		}
	}
}
