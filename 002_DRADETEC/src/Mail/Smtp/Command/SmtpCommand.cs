/*
 * Base for one SMTP command. Execute(Stream, int) runs the subclass's Execute and throws its
 * SmtpException2 on failure. Send writes a line or raw bytes, and CheckMessage then reads until
 * the command's own SmtpSession holds a completed reply. Received text is split into whole CRLF
 * lines, kept in mLastString until parsed, and reported through MessageReceive; written data is
 * reported through MessageSend. Each command creates a fresh session, so reply codes and
 * transcripts are per command.
 */
using System;
using System.Text;
using System.Threading;
using System.IO;
using System.Net.Sockets;

namespace Mail.Smtp.Command
{
	internal abstract partial class SmtpCommand
	{
		const string CRLF = "\r\n";

		public event DRADETEC.Net.MessageReceiveHandler	MessageReceive;
		public event DRADETEC.Net.MessageSendHandler		MessageSend;
		System.EventHandler onSessionClose;

		System.IO.Stream				Connection;

		bool  mConnectionClose;
		protected bool	isDone;

		protected SmtpException2		error;
		protected SmtpSession			session;

		int mTimeout;

		protected abstract bool Execute();

		protected void RaiseMessage( DRADETEC.Net.MessageArgs e )
		{
			if( this.MessageSend != null )
			{
				this.MessageSend( this, e );
			}
		}

		protected void OnMessageReceive( DRADETEC.Net.MessageArgs e )
		{
			if( this.MessageReceive != null )
			{
				this.MessageReceive( this, e );
			}
		}

		/// <summary>
		/// ストリームとタイムアウト値を受け取ってコマンドを実行する。失敗時は例外を投げる
		/// </summary>
		public void Execute( Stream Connection, int Timeout )
		{
			this.Connection	= Connection;
			this.mTimeout	= Timeout;

			if( this.Execute() == false )
			{
				this.isDone	= true;
				// Only this failure path sets isDone. If the subclass did not set error, a generic
				// exception is built from the session's last reply.
				throw this.error ?? new SmtpException2( this.session, string.Empty );
			}
		}

		/// <summary>
		/// 1行をCRLF付きで送信し、完結した応答を待つ。null/空文字は待つだけ
		/// </summary>
		protected bool Send( string command )
		{
			// An empty command writes nothing and only waits for a reply.
			if( string.IsNullOrEmpty( command ) )
			{
				return this.Send( (byte[])null );
			}

			return this.Send( Encoding.GetEncoding( 50220 ).GetBytes( command + CRLF ) );
		}

		/// <summary>
		/// データをそのまま送信し、完結した応答を待つ。null/空配列は待つだけ
		/// </summary>
		protected bool Send( byte[] data )
		{
			if( data != null && 0 < data.Length )
			{
				try
				{
					Connection.Write( data, 0, data.Length );
					Connection.Flush();
				}
				catch
				{
					// A write failure returns false without reading; subclasses report this as no
					// response.
					return false;
				}

				this.RaiseMessage( new DRADETEC.Net.MessageArgs( Encoding.GetEncoding( 50220 ).GetString( data ), DRADETEC.Net.MessageTypes.Send ) );
			}

			return this.CheckMessage();
		}

		public bool Ready
		{
			get{ return this.mConnectionClose; }
		}

		public bool Done
		{
			get{ return this.isDone; }
		}

		/// <summary>
		/// Received text not yet parsed into lines. It persists between Send calls on the same
		/// command.
		/// </summary>
		string mLastString	= string.Empty;

		public SmtpCommand()
		{
			session	= new SmtpSession();
		}

		private bool CheckMessage()
		{
			// Any line left from the previous read is parsed first, so a reply already buffered is
			// answered without touching the stream.
			this.mLastString = this.session.ExtractLine( this.mLastString, CRLF );
			if( 0 < this.session.CompletedReplyCount )
			{
				return true;
			}

			byte[] buffer = new byte[1024];
			string str = string.Empty;

			// The deadline restarts on every non-empty read, so Timeout seconds is the allowed
			// silence, not the total time. Zero-byte reads are polled every 50 ms until the
			// deadline passes.
			DateTime closeTime = DateTime.Now.AddSeconds( this.mTimeout );
			for(;;)
			{
				int readLength = 0;

				try
				{
					readLength = Connection.Read( buffer, 0, buffer.Length );
				}
				catch
				{
					return false;
				}

				if( readLength == 0 )
				{
					// もし接続しているなら、ちょっと待つ
					if( closeTime < DateTime.Now )
					{
						return false;
					}

					Thread.Sleep( 50 );
					continue;
				}
				else
				{
					closeTime = DateTime.Now.AddSeconds( this.mTimeout );
				}

				string readStr	= str + Encoding.GetEncoding( 50220 ).GetString( buffer, 0, readLength );

				// Only complete lines go to the session; a trailing partial line is held in str
				// and prefixed to the next chunk. For "250-a\r\n250 b", the first line is passed
				// on and "250 b" waits for its CRLF.
				if( readStr.EndsWith( CRLF ) == false )
				{
					int idx	= readStr.LastIndexOf( CRLF );
					if( idx == -1 )
					{
						str = readStr;
						readStr = string.Empty;
					}
					else
					{
						str = readStr.Substring( idx + CRLF.Length );
						readStr = readStr.Substring( 0, idx + CRLF.Length );
					}
				}
				else
				{
					str			= string.Empty;
				}

				this.mLastString += readStr;
				this.OnMessageReceive( new DRADETEC.Net.MessageArgs( readStr, DRADETEC.Net.MessageTypes.Receive ) );

				int beforeLength = -1;
				// ExtractLine parses one line per call, so it is repeated until the buffer stops
				// shrinking or a completed reply is found.
				while( beforeLength != this.mLastString.Length )
				{
					beforeLength = this.mLastString.Length;
					this.mLastString= this.session.ExtractLine( this.mLastString, CRLF );
					if( 0 < this.session.CompletedReplyCount )
					{
						return true;
					}
				}

				Thread.Sleep( 50 );
			}
		}
	}
}
