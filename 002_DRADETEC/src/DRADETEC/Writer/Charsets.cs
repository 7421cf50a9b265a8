namespace DRADETEC.Writer
{
	/// <summary>
	/// メールを作成する時に使用する文字コードを指定する。
	/// </summary>
	public enum Charsets
	{
		/// <summary>
		/// シフトJISで作成される。
		/// </summary>
		ShiftJIS,
		/// <summary>
		/// JISで作成される。
		/// </summary>
		JIS,
		/// <summary>
		/// UTF-8で作成される。
		/// </summary>
		UTF8
	}
}
