/*
 * Base for one POP3 command run over an already-open stream. SendRequest stores the stream, calls
 * the subclass's Execute, and then marks the command complete. The protected Execute(Command,
 * Terminator) helper writes a CRLF-terminated line and reads until the expected terminator. Every
 * chunk sent or received is queued in EventQueue before the matching event fires. A stream failure
 * becomes NetworkException and flags the connection as closed, which makes SendRequest raise
 * Dispose; Dispose is also raised after a quit command.
 */
using System;
using System.IO;
using System.Net.Sockets;
using System.Text;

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
		public event DRADETEC.Net.MessageReceiveHandler	MessageReceive;
		public event DRADETEC.Net.MessageSendHandler		MessageSend;
		private System.EventHandler onSessionClose;

		/// <summary>
		/// セッションが終了した（切断された、またはQUITを送った）ときに発生します。
		/// </summary>
		public event System.EventHandler Dispose
		{
			add{ this.onSessionClose += value; }
			remove{ this.onSessionClose -= value; }
		}

		private PopCommandEventHandler mCommandHandler;

		/// <summary>
		/// Per-command record of sent and received text, in the order it crossed the stream.
		/// </summary>
		public readonly PopEventQueue EventQueue;
		public readonly bool IsPriority;
		public readonly bool IsDiscardable;

		protected System.IO.Stream Connection;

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
			this.EventQueue.Enqueue( new PopEventQueue.PopEvent( PopEventQueue.PopEvent.PopEventKind.Sent, e ) );

			if( this.MessageSend != null )
			{
				this.MessageSend( this, e );
			}
		}

		/// <summary>
		/// 受信したメッセージを通知する
		/// </summary>
		/// <param name="e">受信したデータを渡す</param>
		protected void OnMessageReceive( DRADETEC.Net.MessageArgs e )
		{
			this.EventQueue.Enqueue( new PopEventQueue.PopEvent( PopEventQueue.PopEvent.PopEventKind.Received, e ) );

			if( this.MessageReceive != null )
			{
				this.MessageReceive( this, e );
			}
		}

		/// <summary>
		/// コマンドを送信し、終端文字列で終わる応答を受信する
		/// </summary>
		/// <param name="Command">送信するコマンド（CRLFなし）。nullなら受信だけ行う</param>
		/// <param name="Terminator">応答の終端。nullなら受信せずに戻る（本文は派生クラスが受信する）</param>
		/// <returns>受信した応答。1行目が -ERR の場合はその行まで</returns>
		protected string Execute( string Command, string Terminator )
		{
			try
			{
				if( Command != null )
				{
					// Commands are encoded with code page 50220, the same code page used to decode
					// replies below.
					byte[] SendData = Encoding.GetEncoding( 50220 ).GetBytes( Command + "\r\n" );
					this.Connection.Write( SendData, 0, SendData.Length );
					this.Connection.Flush();
					this.RaiseMessage( new DRADETEC.Net.MessageArgs( Command + "\r\n", DRADETEC.Net.MessageTypes.Send ) );
				}
				// A null terminator sends only; a subclass that reads its multi-line body itself
				// uses this.
				if( Terminator == null )
				{
					return null;
				}

				// Reads in 1024-byte chunks and decodes each chunk on its own before appending it.
				// A reply is complete when the text so far ends with the terminator, or, for an
				// error, as soon as a -ERR line has its CRLF. With terminator "\r\n.\r\n", "-ERR
				// no such message\r\n" returns at once instead of waiting for a dot line.
				byte[] buffer = new byte[1024];
				string Response = string.Empty;
				for(;;)
				{
					int readLength = this.Connection.Read( buffer, 0, buffer.Length );
					// Zero bytes means the server closed the connection; the catch below maps the
					// IOException to NetworkException.
					if( readLength == 0 )
					{
						// サーバーが切断した
						throw new IOException();
					}
					string readStr = Encoding.GetEncoding( 50220 ).GetString( buffer, 0, readLength );
					this.OnMessageReceive( new DRADETEC.Net.MessageArgs( readStr, DRADETEC.Net.MessageTypes.Receive ) );
					Response += readStr;

					if( Response.EndsWith( Terminator ) || ( Response.StartsWith( "-ERR" ) && Response.Contains( "\r\n" ) ) )
					{
						return Response;
					}
				}
			}
			catch( Exception e ) when ( e is IOException || e is ObjectDisposedException )
			{
				// Only I/O and disposed-stream failures are mapped here; any other exception
				// reaches the caller unchanged.
				this.mConnectionClosed = true;
				throw new DRADETEC.Net.NetworkException();
			}
		}

		/// <summary>
		/// 通信ストリームでコマンドを実行し、完了を知らせる
		/// </summary>
		/// <param name="Connection">通信ストリーム</param>
		/// <param name="Timeout">応答待ち時間（秒）</param>
		public void SendRequest( System.IO.Stream Connection, int Timeout )
		{
			// The stream and timeout are stored for Execute and its helpers; the stream is neither
			// opened nor closed here.
			this.Connection = Connection;
			this.mTimeout = Timeout;
			try
			{
				this.Execute();
			}
			catch( DRADETEC.Net.NetworkException )
			{
				this.Successful = true;
			}

			//切断された時とQUITの後は、セッションの終了を知らせる
			if( ( this.mConnectionClosed || this is PopQuitCommand ) && this.onSessionClose != null )
			{
				this.onSessionClose( this, EventArgs.Empty );
			}
			// Completed turns true only after the close notification has been raised. If Execute
			// throws anything other than NetworkException, this line is not reached and Completed
			// stays false.
			this.mIsCompleted = true;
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
