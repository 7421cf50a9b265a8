using System;

namespace DRADETEC.Net
{
	/// <summary>
	/// MessageReceiveHandlerとMessageSendHandlerで渡されるデータを格納したクラス
	/// </summary>
	public class MessageArgs : System.EventArgs
	{
		/// <summary>
		/// メッセージを返します
		/// </summary>
		public readonly string Message;
		/// <summary>
		/// 送受信を表す、MessageTypes値を返します
		/// </summary>
		public readonly MessageTypes Type;
		/// <summary>
		/// 送受信した時間を返します
		/// </summary>
		public readonly DateTime Date;

		/// <summary>
		/// MessageArgs クラスの新しいインスタンスを初期化します
		/// </summary>
		/// <param name="Message">メッセージを渡します</param>
		/// <param name="Type">送受信を表すMessageTypes値を渡します</param>
		public MessageArgs( string Message, MessageTypes Type )
		{
			this.Message = Message;
			this.Type = Type;
			this.Date = DateTime.Now;
		}
	}
}
