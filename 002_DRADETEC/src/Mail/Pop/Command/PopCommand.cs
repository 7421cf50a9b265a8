using System;
using System.Net.Sockets;

namespace Mail.Pop.Command
{
	/// <summary>
	/// すべてのCommandクラスの基本クラス(abstract)
	/// </summary>
	internal abstract partial class PopCommand
	{
		/// <summary>
		/// データが送受信されたときに呼ばれるイベントハンドラ
		/// </summary>
		private DRADETEC.Net.MessageReceiveHandler	MessageReceive;
		private DRADETEC.Net.MessageSendHandler		MessageSend;
		private System.EventHandler onSessionClose;

		private PopCommandEventHandler mCommandHandler;

		public readonly PopEventQueue EventQueue;
		public readonly bool IsPriority;
		public readonly bool IsDiscardable;

		private System.IO.Stream Connection;

		/// <summary>
		/// コマンドが完了したかどうか
		/// </summary>
		private bool mIsCompleted;

		private bool mConnectionClosed;

		/// <summary>
		/// コマンドが成功したかどうか
		/// </summary>
		protected bool Successful;

		public class PopCancelArgs
		{
			public bool Cancel = false;
		}

		public delegate	void	PopCommandEventHandler( object sender, PopCancelArgs e );

		private int mTimeout;

		/// <summary>
		/// 派生クラスで、実際にメッセージを送信する際に呼ばれるメソッド
		/// <para>※このメソッドは派生クラスで実装してください</para>
		/// </summary>
		protected abstract	void	Execute();

		/// <summary>
		/// メッセージを通知する
		/// </summary>
		/// <param name="e">送受信されたデータを渡す</param>
		protected void RaiseMessage( DRADETEC.Net.MessageArgs e )
		{
			this.EventQueue.Enqueue( new PopEventQueue.PopEvent( PopEventQueue.PopEvent.PopEventKind.Received, e ) );

			if( this.MessageSend != null )
			{
				this.MessageSend( this, e );
			}
		}

		/// <summary>
		/// コマンドが完了したかどうかを取得します。
		/// </summary>
		public bool Completed
		{
			get{ return this.mIsCompleted; }
		}

		/// <summary>
		/// コマンドが成功したかどうかを取得します。
		/// </summary>
		public bool IsSuccessful
		{
			get{ return this.Successful; }
		}

		/// <summary>
		/// Commandクラスを初期化します。
		/// </summary>
		/// <param name="isPriority">IsPriorityの値を渡す</param>
		/// <param name="isDiscardable">IsDiscardableの値を渡す</param>
		public	PopCommand( bool isPriority, bool isDiscardable )
		{
			this.IsPriority	= isPriority;
			this.IsDiscardable	= isDiscardable;
			this.EventQueue			= new PopEventQueue();
		}
	}
}
