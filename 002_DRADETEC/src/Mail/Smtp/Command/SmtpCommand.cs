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

		DRADETEC.Net.MessageReceiveHandler	MessageReceive;
		DRADETEC.Net.MessageSendHandler		MessageSend;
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

		public bool Ready
		{
			get{ return this.mConnectionClose; }
		}

		public bool Done
		{
			get{ return this.isDone; }
		}

		string mLastString	= string.Empty;

		public SmtpCommand()
		{
			session	= new SmtpSession();
		}

		private bool CheckMessage()
		{
			this.mLastString = this.session.ExtractLine( this.mLastString, CRLF );
			if( 0 < this.session.CompletedReplyCount )
			{
				return true;
			}

			byte[] buffer = new byte[1024];
			string str = string.Empty;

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
