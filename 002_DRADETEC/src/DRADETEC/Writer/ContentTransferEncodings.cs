namespace DRADETEC.Writer
{
	/// <summary>
	/// 本文の転送エンコード形式。
	/// </summary>
	public enum ContentTransferEncodings
	{
		/// <summary>
		/// 自動選択の転送エンコード。
		/// </summary>
		Auto,
		/// <summary>
		/// 7ビットの転送エンコード。
		/// </summary>
		Bit7,
		/// <summary>
		/// 8ビットの転送エンコード。
		/// </summary>
		Bit8,
		/// <summary>
		/// Base64の転送エンコード。
		/// </summary>
		BASE64,
		/// <summary>
		/// Quoted-Printableの転送エンコード。
		/// </summary>
		QuotedPrintable
	}
}
