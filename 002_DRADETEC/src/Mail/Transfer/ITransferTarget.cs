/*
 * Interface with four byte-array conversion methods, two returning bytes and two returning
 * strings, plus a read-only Destination string.
 */
namespace Mail.Transfer
{
	internal interface ITransferTarget
	{
		byte[] CTE2Encoding( byte[] data );
		string ByteString2CTE( byte[] data );
		string Encoding2CTEString( byte[] data );
		byte[] Encoding2CTE( byte[] data );

		string Destination
		{
			get;
		}
	}
}
