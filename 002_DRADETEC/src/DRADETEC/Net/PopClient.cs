/*
 * Opens a POP session, logs on, lists the mailbox, turns the listing into MailData entries and
 * ends the session with QUIT. Connect runs under the _Transport lock. SessionConnect builds a
 * PopConnection, wires its events to this client's events and optionally starts SSL or STLS. Then
 * the logon handler and LIST run, and UIDL when mail exists, before ReadUidlResult fills
 * _MailList. Close queues QUIT; the session itself is closed and dropped only when that command
 * raises Dispose. A command whose IsSuccessful is true is treated as failed, matching
 * DeleteCommand, which sets it when the reply lacks +OK.
 */
using System;
using System.Collections;
using System.Net;
using System.Net.Security;
using DRADETEC.Pop;
using Mail.Pop.Command;

namespace DRADETEC.Net
{
	/// <summary>
	/// メールサーバーに接続して、メールをチェックする
	/// </summary>
	public class PopClient
	{
		/// <summary>メッセージ受信</summary>
		public event MessageReceiveHandler MessageReceive;
		/// <summary>メッセージ受信</summary>
		/// <param name="e"></param>
		protected virtual void OnMessageReceive( MessageArgs e )
		{
			if( this.MessageReceive != null )
				this.MessageReceive( this, e );
		}

		/// <summary>メッセージ送信</summary>
		public event MessageSendHandler MessageSend;
		/// <summary>メッセージ送信</summary>
		/// <param name="e"></param>
		protected virtual void OnMessageSend( MessageArgs e )
		{
			if( this.MessageSend != null )
				this.MessageSend( this, e );
		}

		/// <summary>証明書署名解析</summary>
		public event CertificateValidationHandler CertificateValidation;
		/// <summary>デリゲートの証明書解析結果</summary>
		/// <param name="e"></param>
		protected virtual void OnCertificateValidation( CertificateValidationArgs e )
		{
			if( this.CertificateValidation != null )
				this.CertificateValidation( this, e );
		}


		/// <summary>ログオンハンドラ</summary>
		private IPopLogon _LogonHandler;
		/// <summary>接続先アドレス</summary>
		private string _HostName;
		/// <summary>接続先ポート番号</summary>
		private int _PortNumber;
		/// <summary>通信管轄クラス</summary>
		private PopConnection _Session;
		/// <summary>接続中フラグ</summary>
		private bool _Connected;
		/// <summary>メールリスト</summary>
		private ArrayList _MailList;
		/// <summary>サーバーからの応答待ち時間（秒）</summary>
		private int _TimeOutInterval;
		/// <summary>サーバーからの応答確認時間（秒）</summary>
		private int _KeepAliveInterval;
		/// <summary>KeepAliveでNOOPを送るかどうか</summary>
		private bool _UseKeepAlive;
		/// <summary>ログ</summary>
		private MessageLog _Log;

		//ロック用のオブジェクト
		private readonly object _Transport;

		/// <summary>暗号化の方式</summary>
		private AuthenticationProtocols _UseEncrypted;

		public MailData[] MailDatas
		{
			// Copies the list built by the last ReadUidlResult call, so a later Connect does not
			// change an array already returned.
			get { return (MailData[])this._MailList.ToArray( typeof(MailData) ); }
		}
		public int TimeOutInterval
		{
			get { return this._TimeOutInterval; }
			set
			{
				// Stored for the next session and also pushed to a live one, so the change applies
				// at once.
				this._TimeOutInterval = value;
				if( this._Session != null )
				{
					this._Session.TimeoutSeconds = this._TimeOutInterval;
				}
			}
		}
		public int KeepAliveInterval
		{
			get { return this._KeepAliveInterval; }
			set
			{
				this._KeepAliveInterval = value;
				if( this._Session != null )
				{
					this._Session.KeepAliveInterval = this._KeepAliveInterval;
				}
			}
		}
		public bool KeepAlive
		{
			get { return this._UseKeepAlive; }
			set { this._UseKeepAlive = value; }
		}
		public bool Connected
		{
			get { return this._Connected; }
		}
		public MessageLog MessageLog
		{
			get { return this._Log; }
		}
		internal PopConnection Connection
		{
			get { return this._Session; }
		}
		public AuthenticationProtocols AuthenticationProtocol
		{
			get { return this._UseEncrypted; }
			set { this._UseEncrypted = value; }
		}
		public bool IsEncrypted
		{
			get
			{
				// True only when the session's stream is an SslStream, whether from SSL at connect
				// or from STLS.
				if( (this._Session != null) && (this._Session.PipeLine) )
					return true;
				return false;
			}
		}
		public string HostName
		{
			get { return this._HostName; }
		}

		/// <summary>
		/// 生成
		/// </summary>
		/// <param name="PopLogon"></param>
		/// <param name="Address"></param>
		/// <param name="Port"></param>
		public PopClient( IPopLogon PopLogon, IPAddress Address, int Port )
			: this(PopLogon, Address.ToString(), Port)
		{}

		/// <summary>
		/// 生成
		/// </summary>
		/// <param name="PopLogon"></param>
		/// <param name="HostName"></param>
		/// <param name="Port"></param>
		public PopClient( IPopLogon PopLogon, string HostName, int Port )
		{
			this._LogonHandler = PopLogon;
			this._HostName = HostName;
			this._PortNumber = Port;
			// Defaults: 20 s reply timeout, 30 s idle interval before the keepalive event,
			// keepalive NOOP off, and no encryption.
			this._TimeOutInterval = 20;
			this._KeepAliveInterval = 30;
			this._UseKeepAlive = false;
			this._Connected = false;
			this._UseEncrypted = AuthenticationProtocols.None;
			this._Log = new MessageLog();
			this._Transport = new object();
		}

		/// <summary>
		/// メールサーバと接続を開始する
		/// </summary>
		/// <returns></returns>
		private bool SessionConnect( out string Response)
		{
			Response = string.Empty;

			// Refuses a second session while one exists. Close alone does not clear _Session; it
			// is cleared once the QUIT command is disposed.
			if(this._Connected || this._Session != null)
				return false;
			this._Connected = false;

			this._Session = new PopConnection(this._HostName, this._PortNumber, this._Log);
			this._Session.TimeoutSeconds = this._TimeOutInterval;
			this._Session.KeepAliveInterval = this._KeepAliveInterval;
			// Handlers are attached before connecting, so the greeting exchange is already
			// forwarded to this client's listeners.
			this._Session.MessageSend += new MessageSendHandler( this._Session_MessageSend );
			this._Session.MessageReceive += new MessageReceiveHandler( this._Session_MessageReceive );
			this._Session.MessageNewEvent += new EventHandler( this._Session_MessageNewEvent );

			try
			{
				if( this._UseEncrypted == AuthenticationProtocols.SSL )
				{
					//SSLで接続する
					Response = this._Session.SslConnect( 
						new RemoteCertificateValidationCallback( this.ServerCertificateValidation ) );
				}
				else
				{
					//平文で接続する
					Response = this._Session.Connect();
				}
			}
			catch(System.Security.Authentication.AuthenticationException)
			{
				// A failed SSL handshake yields false instead of an exception. Other errors drop
				// the session and propagate.
				this._Session = null;
				return false;
			}
			catch(Exception Ex)
			{
				this._Session = null;
				throw Ex;
			}
			
			// CAPA is always sent, so that TryTLS can check whether STLS is offered.
			CapabilityCommand Capability = new CapabilityCommand();
			this._Session.SendMessage(Capability);	//利用可能コマンドの問い合わせ

			// STLS is always sent for TLS, and for TryTLS only when CAPA lists it; otherwise the
			// plain connection is kept.
			StlsCommand Stls = new StlsCommand();
			//サーバに送信
			if( 
				this._UseEncrypted == AuthenticationProtocols.TLS || 
				( this._UseEncrypted == AuthenticationProtocols.TryTLS && 
				Capability.IsCommandSupported(Stls) == CapabilityCommand.CapabilitySupport.Support
				)
			)
			{
				this._Session.SendMessage(Stls);
				// By this code's convention, a true IsSuccessful means the server refused STLS, so
				// the session is quit.
				if(Stls.IsSuccessful)
				{
					this.Close();
					return false;
				}

				// The existing TCP stream is wrapped in TLS; a handshake failure quits the session
				// and returns false.
				try
				{
					//TLSで暗号化する
					this._Session.TlsConnect(
						new RemoteCertificateValidationCallback(this.ServerCertificateValidation));
				}
				catch(System.Security.Authentication.AuthenticationException)
				{
					this.Close();
					return false;
				}
			}
			this._Connected = true;		//接続完了
			return true;
		}

		/// <summary>
		/// ユーザー認証
		/// </summary>
		public bool Connect()
		{
			string InitialResponse;

			lock(_Transport)
			{
				if(SessionConnect( out InitialResponse )==false)
				{
					return false;
				}

				// Resets the handler's step so that a reused handler starts again from USER.
				this._LogonHandler.Initialize();
				PopLogonCommand Logon = new PopLogonCommand( this._LogonHandler, InitialResponse );
				UidlCommand Uidl = new UidlCommand();
				ListCommand List = new ListCommand();

				PopCommand[] Commands = new PopCommand[]
				{ Logon, List };

				//ユーザー認証
				foreach(PopCommand Cmd in Commands)
				{
					// Logon must pass before LIST is sent; the loop stops at the first command
					// reported as failed.
					this._Session.SendMessage( Cmd );
					if(Cmd.IsSuccessful)
					{
						this.Close();	//接続を閉じて、次の Connect で接続し直せるようにする
						return false;
					}
				}

				//メールがある時だけUIDLを問い合わせる
				string UidlResult;
				// Splitting the LIST reply on '\r' gives the status line, one piece per message,
				// the '.' line and a trailing piece, so four or more pieces means at least one
				// message. E.g. "+OK 0\r\n.\r\n" gives three pieces, and UIDL is skipped.
				if( List.ListResponse.Split('\r').Length >= 4 )
				{
					this._Session.SendMessage( Uidl );
					if(Uidl.IsSuccessful)
					{
						this.Close();
						return false;
					}
					
					UidlResult = Uidl.UidlResponse;
				}
				else
				{
					//メールが無い
					UidlResult = "\r\r";
				}
				// With no mail, "\r\r" splits into three pieces, so the parsing loop runs zero
				// times and _MailList ends up empty.
				this.ReadUidlResult( UidlResult, List.ListResponse);
				return true;
			}
		}

		/// <summary>
		/// ログオンしてからQUITで切断する（POP before SMTP）
		/// </summary>
		/// <returns>ログオンに成功したらtrue</returns>
		public bool CheckMail()
		{
			// Close runs even when Connect failed; it sends QUIT only if a session is still held.
			bool Result = this.Connect();
			this.Close();
			return Result;
		}

		/// <summary>
		/// QUITを送信してサーバーとの接続を終了する（DELEで削除指定したメールはここで削除される）
		/// </summary>
		public void Close()
		{
			lock(_Transport)
			{
				//接続が非NULLならQUITコマンドを送信して切断する
				if(this._Session != null)
				{
					// The session is closed in Command_OnDispose when QUIT is disposed, not here,
					// while _Connected is cleared at once.
					PopQuitCommand Quit = new PopQuitCommand( this._LogonHandler, false );
					Quit.Dispose += new EventHandler( this.Command_OnDispose );
					this._Session.SendMessage( Quit );
				}
				this._Connected = false;
			}
		}

		/// <summary>
		/// UIDLとLISTの結果を、MailDataList ArrayListに格納する
		/// </summary>
		/// <param name="Uidl"></param>
		/// <param name="List"></param>
		private void ReadUidlResult( string Uidl, string List)
		{
			//メール読み込み
			this._MailList = new ArrayList();

			const int Element = 1;
			const int ListMessageSize = 1;

			// Both replies are split on '\r' only, so each line after the first keeps a leading
			// '\n', which Substring(1) drops. Piece 0 is the +OK status, and the last two pieces
			// are the '.' line and the trailing '\n', hence the loop bounds. E.g. "+OK\r\n1
			// abc\r\n.\r\n" gives four pieces, and only piece 1 is read.
			string[] UidlLines = Uidl.Split(new char[]{'\r'});
			string[] ListLines = List.Split(new char[]{'\r'});
			for(	int RowIndex = Element;
				RowIndex < UidlLines.Length-2 && 
				RowIndex < ListLines.Length-2; 
				RowIndex ++ )
			{
				//Uidl
				string[] UidlSource = UidlLines[RowIndex].Substring(1).Split(new char[]{' '});
				// Takes the number and key from the UIDL line, e.g. "1 abc" gives number 1 and key
				// abc.
				int MailNumber = int.Parse( UidlSource[0] );
				string MessageKey = UidlSource[1];
				//List
				string[] ListSource = ListLines[RowIndex].Substring(1).Split(new char[]{' '});
				// Only the size comes from LIST, e.g. "1 1234" gives 1234. Rows of the two replies
				// are paired by position.
				int MessageSize = int.Parse(ListSource[ListMessageSize]);
				this._MailList.Add(new MailData(MailNumber, MessageKey, MessageSize, this));
			}
		}

		/// <summary>
		/// サーバーのメール（DELEで削除指定したメールも含む）を未削除に戻す
		/// </summary>
		/// <returns></returns>
		public bool ResetDelete()
		{
			if(this._Session == null)
				return false;

			PopResetCommand Reset= new PopResetCommand();
			this._Session.SendMessage(Reset);
			// True when RSET's IsSuccessful is false; false when there is no session.
			return (Reset.IsSuccessful==false);
		}

		/// <summary>
		/// 送信中のメッセージをWatchする
		/// </summary>
		/// <param name="o"></param>
		/// <param name="e"></param>
		private void _Session_MessageSend( object o, MessageArgs e )
		{
			this.OnMessageSend( e );
		}

		/// <summary>
		/// メッセージ受信のイベントを配信する
		/// </summary>
		/// <param name="o"></param>
		/// <param name="e"></param>
		private void _Session_MessageReceive( object o, MessageArgs e )
		{
			this.OnMessageReceive( e );
		}

		private void _Session_MessageNewEvent( object sender, EventArgs e )
		{
			// Raised from the connection's send thread after the send queue has stayed empty for
			// the keepalive interval. A NOOP is queued only when KeepAlive is on.
			if(this._UseKeepAlive)
			{
				PopNoopCommand Noop = new PopNoopCommand();
				this._Session.SendMessage( Noop );
			}
		}

		/// <summary>
		/// コマンドが破棄された時のイベントを受け取る
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void Command_OnDispose( object sender, EventArgs e )
		{
			PopCommand Command = (PopCommand)sender;
			Command.Dispose -= new EventHandler( this.Command_OnDispose );
			// Closing the TCP client clears its reference, which lets the connection's send and
			// receive threads leave their loops.
			this._Session.Close();
			this._Session.MessageNewEvent -= new EventHandler( this._Session_MessageNewEvent );
			this._Session = null;
		}


		/// <summary>
		/// リモートサーバの証明書の検証中に呼び出されるコールバック
		/// 検証に使用された証明書を受け入れるかどうかを返す
		/// </summary>
		/// <param name="sender">追加のコンテキスト情報 (SslStream) などを提供するオブジェクト。null になることがあります。</param>
		/// <param name="certificate">リモート側で提示された証明書です。</param>
		/// <param name="chain">リモート側で指定された X509 証明書チェーンです。チェーンは null にすることができます。</param>
		/// <param name="sslPolicyErrors">1 つまたは複数のエラーを示す値です。</param>
		/// <returns></returns>
		private bool ServerCertificateValidation(
			object sender, 
			System.Security.Cryptography.X509Certificates.X509Certificate certificate, 
			System.Security.Cryptography.X509Certificates.X509Chain chain, 
			SslPolicyErrors sslPolicyErrors)
		{
			// A certificate without policy errors is accepted without raising the event. Otherwise
			// the handlers decide, and rejection is the default.
			if(sslPolicyErrors == SslPolicyErrors.None)
			{
				return true;
			}
		
			//証明書検証
			CertificateValidationArgs args = new CertificateValidationArgs(certificate, chain, sslPolicyErrors);
			this.OnCertificateValidation(args);
			return (args.Cancel == false);
		}
	}
}
