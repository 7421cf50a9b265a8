/*
 * Runs one POP connection on two background threads. Callers queue commands with SendMessage; the
 * send thread takes them one at a time and sends each over the current stream, and when it stays
 * idle for the keepalive interval it raises MessageNewEvent. Every send and receive is written to
 * the shared MessageLog. Events of priority commands are queued for the receive thread to raise,
 * while a non-priority caller blocks and raises its command's events itself. Both threads run
 * while _TcpClient is set, so Close, which clears it, is what ends them.
 */
using System;
using System.IO;
using System.Net.Security;
using System.Net.Sockets;
using System.Threading;
using DRADETEC.Net;
using Mail.Pop.Command;

namespace DRADETEC.Pop
{
	internal partial class PopConnection
	{
		/// <summary>CRLF</summary>
		public const string LineEnd = "\r\n";
		/// <summary>複数行応答の終端</summary>
		public const string MultiLineTerminator = "\r\n.\r\n";

		/// <summary>送受信バッファサイズ</summary>
		private const int TransferBufferSize = 1024 * 10;

		/// <summary>メッセージ受信</summary>
		private EventHandler _MessageNewEvent;
		/// <summary>メッセージ受信</summary>
		private MessageReceiveHandler _MessageReceive;
		/// <summary>メッセージ送信</summary>
		private MessageSendHandler _MessageSend;
		/// <summary>アドレス</summary>
		private string _HostName;
		/// <summary>ポート番号</summary>
		private int _Port;
		/// <summary>応答待ち時間（秒）</summary>
		private int _TimeOut;
		/// <summary>keepalive間隔（秒）</summary>
		private int _KeepAlive;
		/// <summary>通信ストリーム</summary>
		private Stream _Network;
		/// <summary>TCP接続</summary>
		private TcpClient _TcpClient;
		/// <summary>送信用キュー</summary>
		private PopCommandQueue _SendQueue;
		/// <summary>送信結果を受け取る</summary>
		private PopEventQueue _ReceiveQueue;
		/// <summary>送信処理用のスレッド</summary>
		private Thread _SendThread;
		/// <summary>受信処理用のスレッド</summary>
		private Thread _ReceiveThread;
		/// <summary>メッセージログ</summary>
		private MessageLog _MessageLog;
		/// <summary>ロック用のオブジェクト</summary>
		private readonly object _QueueSendLock;
		/// <summary>ロック用のオブジェクト</summary>
		private readonly object _QueueReceiveLock;
		/// <summary>ロック用のオブジェクト</summary>
		private readonly object _IterlockLock;

		/// <summary>
		/// 送信中のメッセージをWatchする
		/// </summary>
		/// <param name="o"></param>
		private void OnMessageSend( MessageArgs o )
		{
			if( this._MessageSend != null )
				this._MessageSend( this, o );
		}

		/// <summary>メッセージ送信</summary>
		public event MessageSendHandler MessageSend
		{
			add { this._MessageSend += value; }
			remove { this._MessageSend -= value; }
		}

		/// <summary>メッセージ受信</summary>
		public event MessageReceiveHandler MessageReceive
		{
			add { this._MessageReceive += value; }
			remove { this._MessageReceive -= value; }
		}

		/// <summary>送信キューが keepalive 間隔の間空いていた時に発生</summary>
		public event EventHandler MessageNewEvent
		{
			add { this._MessageNewEvent += value; }
			remove { this._MessageNewEvent -= value; }
		}

		/// <summary>
		/// 受信したメッセージを配信する
		/// </summary>
		/// <param name="o"></param>
		private void OnMessageReceive( MessageArgs o )
		{
			if( this._MessageReceive != null )
				this._MessageReceive( this, o );
		}

		/// <summary>
		/// 送信するコマンドが無い時に、keepalive のきっかけを配信する
		/// </summary>
		/// <param name="e"></param>
		private void OnMessageNewEvent( EventArgs e )
		{
			if( this._MessageNewEvent != null )
				this._MessageNewEvent( this, e );
		}

		/// <summary>
		/// keepalive間隔（秒）
		/// </summary>
		public int KeepAliveInterval
		{
			get { return this._KeepAlive; }
			set { this._KeepAlive = value; }
		}

		/// <summary>
		/// 通信が暗号化されているかどうか
		/// </summary>
		public bool PipeLine
		{
			// True once the stream is an SslStream, either from SslConnect or after TlsConnect.
			get { return this._Network is SslStream; }
		}

		/// <summary>
		/// 接続待ち時間
		/// </summary>
		public int TimeoutSeconds
		{
			get { return this._TimeOut; }
			set
			{
				this._TimeOut = value;
				if( this._TcpClient != null )
				{
					// The value is in seconds and the socket takes milliseconds, e.g. 20 becomes
					// 20000. Before connecting the value is only stored, and Connection applies
					// it.
					this._TcpClient.ReceiveTimeout = this._TimeOut * 1000;
					this._TcpClient.SendTimeout = this._TimeOut * 1000;
				}
			}
		}

		/// <summary>
		/// 生成
		/// </summary>
		/// <param name="HostName">プロトコルを喋る相手のアドレス</param>
		/// <param name="Port">プロトコルを喋る相手のポート番号</param>
		/// <param name="LogWriter">メッセージログ</param>
		public PopConnection( string HostName, int Port, MessageLog LogWriter )
		{
			this._HostName = HostName;
			this._Port = Port;
			this._SendQueue = new PopCommandQueue();
			this._ReceiveQueue = new PopEventQueue();
			this._MessageLog = LogWriter;
			this._QueueSendLock = new object();
			this._QueueReceiveLock = new object();
			this._IterlockLock = new object();
		}

		/// <summary>
		/// 平文で接続する
		/// </summary>
		/// <returns>サーバーの挨拶文</returns>
		public string Connect()
		{
			return this.Connection( false, null );
		}

		/// <summary>
		/// 接続時からSSLで接続する
		/// </summary>
		/// <param name="Validation">サーバー証明書の検証</param>
		/// <returns>サーバーの挨拶文</returns>
		public string SslConnect( RemoteCertificateValidationCallback Validation )
		{
			return this.Connection( true, Validation );
		}

		/// <summary>
		/// STLSの後、接続中の通信をTLSで暗号化する
		/// </summary>
		/// <param name="Validation">サーバー証明書の検証</param>
		public void TlsConnect( RemoteCertificateValidationCallback Validation )
		{
			// Wraps the already open TCP stream after STLS. Every later command goes through the
			// new stream, and the host name is what the server certificate is matched against.
			SslStream Ssl = new SslStream( this._TcpClient.GetStream(), false, Validation, null );
			Ssl.AuthenticateAsClient( this._HostName );
			this._Network = Ssl;
		}

		/// <summary>
		/// 接続して送受信のスレッドを開始し、挨拶文を受け取る
		/// </summary>
		/// <param name="SslEnable">SSLで接続するならtrue</param>
		/// <param name="Validation">サーバー証明書の検証</param>
		/// <returns>サーバーの挨拶文</returns>
		private string Connection( bool SslEnable, RemoteCertificateValidationCallback Validation )
		{
			TcpClient Client = new TcpClient();
			try
			{
				// Timeouts are applied after the connect, and _TcpClient is set only once the
				// stream is ready, so the threads start only with a working stream.
				Client.Connect( this._HostName, this._Port );
				Client.ReceiveTimeout = this._TimeOut * 1000;
				Client.SendTimeout = this._TimeOut * 1000;
				this._Network = Client.GetStream();
				if( SslEnable )
				{
					SslStream Ssl = new SslStream( Client.GetStream(), false, Validation, null );
					//サーバー認証 第1引数は CN(Common Name)を与える。
					Ssl.AuthenticateAsClient( this._HostName );
					this._Network = Ssl;
				}
			}
			catch
			{
				// On failure the socket is closed and the exception is rethrown; no thread has
				// been started yet.
				Client.Close();
				throw;
			}
			this._TcpClient = Client;

			// Both threads must be running before the greeting is requested, because SendMessage
			// blocks until the send thread has processed the command.
			this._SendThread = new Thread( new ThreadStart( this.SendProcess ) );
			this._SendThread.IsBackground = true;
			this._SendThread.Start();
			this._ReceiveThread = new Thread( new ThreadStart( this.ReceiveProcess ) );
			this._ReceiveThread.IsBackground = true;
			this._ReceiveThread.Start();

			// The greeting is read by queueing a ResponseLineCommand like any other command and
			// taking its Response.
			ResponseLineCommand Greeting = new ResponseLineCommand();
			this.SendMessage( Greeting );
			return Greeting.Response;
		}

		/// <summary>
		/// コマンドを送信キューに入れる。優先コマンド（keepaliveのNOOP、非同期の処理）以外は処理が終わるまで待つ
		/// </summary>
		/// <param name="Command">送信するコマンド</param>
		public void SendMessage( PopCommand Command )
		{
			lock(this._QueueSendLock)
			{
				this._SendQueue.Enqueue( Command );
				// Wakes the send thread, which may be waiting on this lock.
				Monitor.PulseAll( this._QueueSendLock );
			}
			// Priority commands return at once, and the receive thread raises their events; other
			// commands wait here until done.
			if( Command.IsPriority == false )
				this.SendMessage( Command, null );
		}

		/// <summary>
		/// セッション終了
		/// </summary>
		public void Close()
		{
			if(this._TcpClient != null)
			{
				// Setting _TcpClient to null is the stop signal that the send and receive loops
				// check.
				this._TcpClient.Close();
				this._TcpClient = null;
			}
		}

		/// <summary>
		/// コマンドの処理が終わるまで、送受信のイベントを配信する
		/// </summary>
		/// <param name="Command">送信するコマンドデータ</param>
		/// <param name="EndProcedures">イベント配信ごとに呼び出す処理</param>
		private void SendMessage( PopCommand Command, CommandCallback EndProcedures )
		{
			// Loops until the command is complete, its queued events have been raised and the log
			// has no unannounced messages. Each turn waits up to 100 ms on _IterlockLock. The send
			// thread pulses that lock after each command and each logged message, but the time
			// limit keeps the loop moving even if a pulse is missed.
			while(Command.Completed == false ||
				Command.EventQueue.Count != 0 ||
				this._MessageLog.HasNewMessages)
			{
				lock(this._IterlockLock)
				{
					//メッセージ作成を待っている
					Monitor.Wait( this._IterlockLock, 100 );
				}
				
				while(Command.EventQueue.Count != 0)
				{
					// Events are raised here on the caller's thread, in the order they were
					// queued.
					PopEventQueue.PopEvent Event = Command.EventQueue.Dequeue();
					switch(Event.Kind)
					{
						case PopEventQueue.PopEvent.PopEventKind.Sent:
							this.OnMessageSend(Event.Args);
							break;
						case PopEventQueue.PopEvent.PopEventKind.Received:
							this.OnMessageReceive(Event.Args);
							break;
					}
				}

				if(EndProcedures != null)
				{
					EndProcedures( Command );
				}

				//ログがたまってたら、チェックする
				if( this._MessageLog.HasNewMessages )
					this._MessageLog.NotifyNewMessage();
			}
		}

		/// <summary>
		/// キューに溜まっているコマンドを送信する
		/// </summary>
		private void SendProcess()
		{
			while(this._TcpClient != null)
			{
				//送信キューが次のデータを要求するのを待つ
				lock(this._QueueSendLock)
				{
					while(this._SendQueue.Count == 0 && this._TcpClient != null)
					{
						// TimeSpan(0,0,0,n) is n seconds, e.g. 30. A wait that times out with
						// nothing queued raises MessageNewEvent, which may queue a NOOP, and the
						// loop checks again.
						if(Monitor.Wait( this._QueueSendLock, new TimeSpan( 0, 0, 0, this._KeepAlive )) == false )
							this.OnMessageNewEvent( EventArgs.Empty );
					}
				}
				// The queue is empty here only when _TcpClient was cleared, so the thread ends.
				if(this._SendQueue.Count == 0)
					break;

				//送信キューからデータを取り出して送信する
				PopCommand RequetData = this._SendQueue.Dequeue();
				// The log and receive-queue handlers are attached only while this one command is
				// sent.
				RequetData.MessageSend += new MessageSendHandler( this.AddSendEvent );
				RequetData.MessageReceive += new MessageReceiveHandler( this.AddReceiveEvent );
				RequetData.SendRequest( this._Network, this._TimeOut );
				RequetData.MessageSend -= new MessageSendHandler( this.AddSendEvent );
				RequetData.MessageReceive -= new MessageReceiveHandler( this.AddReceiveEvent );
				
				lock(this._IterlockLock)
				{
					// Wakes a caller blocked in SendMessage, so it sees the finished command
					// without waiting out its 100 ms.
					Monitor.PulseAll( this._IterlockLock );
				}
			}

			lock(this._QueueReceiveLock)
			{
				// The receive thread waits on this lock without a timeout, so this final pulse
				// lets it see that _TcpClient is null and exit.
				Monitor.PulseAll( this._QueueReceiveLock );
			}
		}

		/// <summary>
		/// 受信処理
		/// </summary>
		private void ReceiveProcess()
		{
			while( this._TcpClient != null )
			{
				lock(this._QueueReceiveLock)
				{
					// Sleeps until AddSendEvent, AddReceiveEvent or the exiting send thread
					// pulses; an empty queue with _TcpClient null breaks out.
					while(this._ReceiveQueue.Count == 0)
					{
						if( this._TcpClient == null )
							break;

						Monitor.Wait( this._QueueReceiveLock );
					}
				}

				// Events of priority commands are raised on this thread, because no caller waits
				// for them.
				while(this._ReceiveQueue.Count != 0)
				{
					PopEventQueue.PopEvent Event = this._ReceiveQueue.Dequeue();
					switch(Event.Kind)
					{
						case PopEventQueue.PopEvent.PopEventKind.Sent:
							this.OnMessageSend( Event.Args );
							break;
						case PopEventQueue.PopEvent.PopEventKind.Received:
							this.OnMessageReceive( Event.Args );
							break;
					}
				}

				//ログがたまってたら、チェックする
				if( this._MessageLog.HasNewMessages )
					this._MessageLog.NotifyNewMessage();
			}
		}

		/// <summary>
		/// 受信後処理用
		/// </summary>
		/// <param name="o"></param>
		/// <param name="e"></param>
		private void AddReceiveEvent( object o, MessageArgs e )
		{
			PopCommand Command = (PopCommand)o;
			lock(this._QueueReceiveLock)
			{
				this._MessageLog.Enqueue( e );
				// Every message goes to the log. Only priority commands also get a queued event,
				// because a blocked caller raises the others from Command.EventQueue.
				if( Command.IsPriority == true )
					this._ReceiveQueue.Enqueue(
						new PopEventQueue.PopEvent( PopEventQueue.PopEvent.PopEventKind.Received, e ) );
				Monitor.PulseAll( this._QueueReceiveLock );
			}
			lock(this._IterlockLock)
			{
				// Also wakes any caller blocked in SendMessage, so it can raise events and
				// announce the log.
				Monitor.PulseAll( this._IterlockLock );
			}
		}

		/// <summary>
		/// 送信後処理用
		/// </summary>
		/// <param name="o"></param>
		/// <param name="e"></param>
		private void AddSendEvent( object o, MessageArgs e )
		{
			PopCommand Command = (PopCommand)o;
			lock(this._QueueReceiveLock)
			{
				this._MessageLog.Enqueue( e );
				// Same rule as AddReceiveEvent, with the Sent kind.
				if( Command.IsPriority == true )
					this._ReceiveQueue.Enqueue(
						new PopEventQueue.PopEvent( PopEventQueue.PopEvent.PopEventKind.Sent, e ) );
				Monitor.PulseAll( this._QueueReceiveLock );
			}
			lock(this._IterlockLock)
			{
				Monitor.PulseAll( this._IterlockLock );
			}
		}

		/// <summary>コマンドの処理中に呼び出される</summary>
		/// <param name="Command"></param>
		public delegate void CommandCallback( PopCommand Command );
	}
}
