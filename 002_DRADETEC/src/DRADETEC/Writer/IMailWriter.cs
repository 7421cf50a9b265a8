namespace DRADETEC.Writer
{
	using System.IO;

	/// <summary>
	/// Mailのデータを生成するクラスうが実装すべきインターフェース。
	/// </summary>
	public interface IMailWriter
	{
		/// <summary>
		/// Mailの送信者を示すメールアドレスを設定する。
		/// </summary>
		string FromAddress
		{
			get;
			set;
		}
		/// <summary>
		/// Mailを送る相手のメールアドレスのリストを返す。
		/// </summary>
		MailAddressCollection ToAddressList
		{
			get;
		}
		/// <summary>
		/// Mailのデータを取得する。
		/// </summary>
		Stream GetData();
	}
}
