namespace DRADETEC.Net
{
	/// <summary>
	/// 送受信を示す列挙型。
	/// </summary>
	public enum MessageTypes
	{
		/// <summary>
		/// 送信
		/// </summary>
		Send,
		/// <summary>
		/// 受信
		/// </summary>
		Receive
	}
}
