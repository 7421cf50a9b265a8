namespace DRADETEC.Writer
{
	using System.IO;
	using DRADETEC.Writer.Header;

	/// <summary>
	/// Mailに添付するPartのクラスうが実装すべきインターフェース。
	/// </summary>
	public interface IPart
	{
		/// <summary>
		/// ヘッダー情報。
		/// </summary>
		HeaderCollection Headers
		{
			get;
		}

		/// <summary>
		/// ヘッダー情報を除いた本文を取得する。
		/// </summary>
		Stream GetBodyStream();
	}
}
