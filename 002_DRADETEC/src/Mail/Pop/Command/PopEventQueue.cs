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
		/// キュー内のイベント数を取得します。
		/// </summary>
		public int Count
		{
			get{ return this.MessageList.Count; }
		}

		/// <summary>
		/// イベントをキューに追加します。
		/// </summary>
		/// <param name="e">追加するイベント</param>
		public void Enqueue( PopEvent e )
		{
			this.MessageList.Enqueue( e );
		}

		/// <summary>
		/// 先頭のイベントを取り出します。
		/// </summary>
		/// <returns>取り出したイベント</returns>
		public PopEvent Dequeue()
		{
			return (PopEvent)this.MessageList.Dequeue();
		}

		/// <summary>
		/// 送受信イベントを表すクラス
		/// </summary>
		public class PopEvent
		{
			public readonly PopEventKind Kind;
			public readonly DRADETEC.Net.MessageArgs Args;

			public PopEvent( PopEventKind kind, DRADETEC.Net.MessageArgs args )
			{
				this.Kind	= kind;
				this.Args	= args;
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
