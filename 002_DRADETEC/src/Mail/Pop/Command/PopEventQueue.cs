namespace Mail.Pop.Command
{
	/// <summary>
	/// 送受信イベントを保持するキュー
	/// </summary>
	internal partial class PopEventQueue
	{
		private System.Collections.Queue MessageList	= System.Collections.Queue.Synchronized( new System.Collections.Queue() );

		/// <summary>
		/// 送受信イベントを保持するキューを初期化します。
		/// </summary>
		public PopEventQueue()
		{
			
		}

		/// <summary>
		/// 送受信イベントを表すクラス
		/// </summary>
		public class PopEvent
		{
			public readonly PopEventKind Kind;
			public readonly DRADETEC.Net.MessageArgs Args;

			public PopEvent( PopEventKind flg, DRADETEC.Net.MessageArgs arg )
			{
				this.Kind	= flg;
				this.Args	= arg;
			}

			/// <summary>
			/// 送受信イベントの種類
			/// </summary>
			public enum PopEventKind : int
			{
				/// <summary>
				/// MessageReceiveが受信したときに渡される値
				/// </summary>
				Received	= 0,
				/// <summary>
				/// MessageSendが送信したときに渡される値
				/// </summary>
				Sent	= 1
			};
		}
	}
}
