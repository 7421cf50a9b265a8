/*
 * Base for POP commands whose reply is a status line followed by a dot-terminated body.
 * ReceiveBody reads the +OK line byte by byte, then collects the body, undoing dot-stuffing and
 * stopping at CRLF.CRLF. It reports progress through DataReceived and finishes with
 * ReceiveCompleted, leaving the bytes in Body and their count in BodyLength. The expected message
 * size only sizes the first body buffer. These commands are always discardable.
 */
using System;
using System.Text;
using System.Net.Sockets;
using DRADETEC.Net;

namespace Mail.Pop.Command
{
	/// <summary>
	/// 複数行の応答を受け取るコマンドの基本クラス(abstract)
	/// </summary>
	internal abstract class PopMultilineCommand:PopCommand
	{
		private const int ReceiveBufferSize = 10240;

		protected readonly int MailNumber;
		private readonly int mMessageSize;

		private byte[] mBody;
		private int mLength;

		/// <summary>
		/// データを受信したときに発生します。
		/// </summary>
		public event DataReceiveHandler DataReceived;

		private void OnDataReceived( DataReceiveArgs e )
		{
			if( this.DataReceived != null )
			{
				this.DataReceived( this, e );
			}
		}

		/// <summary>
		/// 受信が完了したときに発生します。
		/// </summary>
		public event EventHandler ReceiveCompleted;

		private void OnReceiveCompleted( EventArgs e )
		{
			if( this.ReceiveCompleted != null )
			{
				this.ReceiveCompleted( this, e );
			}
		}

		/// <summary>
		/// 受信した本文の長さを取得します。
		/// </summary>
		public int BodyLength
		{
			get{ return this.mLength; }
		}

		/// <summary>
		/// 受信した本文を取得します。
		/// </summary>
		public byte[] Body
		{
			get{ return this.mBody; }
		}

		public PopMultilineCommand( int mailNumber, int messageSize, bool isPriority ):base( isPriority, true )
		{
			this.MailNumber	= mailNumber;
			this.mMessageSize		= messageSize;
			this.mBody				= null;
			this.mLength			= 0;
		}

		/// <summary>
		/// ステータス行と、それに続く "." で終わる本文を受信する
		/// </summary>
		/// <returns>受信に成功したかどうか</returns>
		protected bool ReceiveBody()
		{
			byte[] readBuffer	= new byte[102400];
			byte[] pending		= new byte[0];
			byte[] lineBuffer	= new byte[ReceiveBufferSize];
			bool statusRead		= false;
			// mLength first counts status-line bytes and is then reused as the body length.
			this.mLength		= 0;

			// ステータス行を読み込む
			while( !statusRead )
			{
				int readLength;
				try
				{
					readLength = this.Connection.Read( readBuffer, 0, readBuffer.Length );
				}
				catch
				{
					return false;
				}
				if( readLength == 0 )
				{
					// サーバーが切断した
					return false;
				}

				for( int i=0; i<readLength; i++ )
				{
					// The buffer doubles when the next byte would not fit. A status line can span
					// several reads, because the write position persists across them.
					if( lineBuffer.Length <= this.mLength )
					{
						Array.Resize<byte>( ref lineBuffer, lineBuffer.Length * 2 );
					}

					lineBuffer[this.mLength] = readBuffer[i];
					this.mLength++;

					if( readBuffer[i] != 10 )
					{
						continue;
					}

					string line = Encoding.GetEncoding( 50220 ).GetString( lineBuffer, 0, this.mLength );
					this.OnMessageReceive( new MessageArgs( line, MessageTypes.Receive ) );
					// Anything other than +OK ends the receive with false before any body is read.
					if( !line.StartsWith( "+OK" ) )
					{
						return false;
					}

					// 行の残りを本文として保持する
					int start = i + 1;
					// Bytes after the status line's LF already belong to the body; they are
					// carried into the body loop as pending.
					pending = new byte[readLength - start];
					for( int j=start; j<readLength; j++ )
					{
						pending[j - start] = readBuffer[j];
					}

					statusRead = true;
					break;
				}
			}

			byte[] tail		= new byte[4];
			// Twice the expected size plus slack, so resizing is rare; the buffer still doubles on
			// overflow.
			byte[] body		= new byte[this.mMessageSize * 2 + 10];
			this.mLength	= 0;

			for(;;)
			{
				for( int i=0; i<pending.Length; i++ )
				{
					// tail is a sliding window of the last four raw bytes. It is kept across
					// reads, so a CR LF '.' '.' sequence split between chunks is still seen.
					tail[0] = tail[1];
					tail[1] = tail[2];
					tail[2] = tail[3];
					tail[3] = pending[i];

					// 行頭の ".." は "." に戻す
					if( tail[3] == 46 && tail[2] == 46 && tail[1] == 10 && tail[0] == 13 )
					{
						// The second dot of a line starting with ".." is dropped: "\r\n..x" is
						// stored as "\r\n.x".
						continue;
					}

					body[this.mLength] = pending[i];
					this.mLength++;
					if( body.Length <= this.mLength )
					{
						Array.Resize<byte>( ref body, body.Length * 2 );
					}
				}

				// CRLF.CRLF で終了
				if( 5 <= this.mLength && body[this.mLength - 1] == 10 && body[this.mLength - 2] == 13
					&& body[this.mLength - 3] == 46 && body[this.mLength - 4] == 10 && body[this.mLength - 5] == 13 )
				{
					// The end is tested only after a whole chunk has been copied. Dropping 3 bytes
					// removes ".\r\n" but keeps the CRLF that ended the last real line.
					this.mLength -= 3;
					break;
				}

				// 本文が空（"." だけの行）
				if( this.mLength == 3 && body[0] == 46 && body[1] == 13 && body[2] == 10 )
				{
					// A body that is only ".\r\n", with nothing before the terminator, yields
					// length 0.
					this.mLength = 0;
					break;
				}

				// Progress reports the bytes stored so far, not the bytes read from the wire.
				this.OnDataReceived( new DataReceiveArgs( this.mLength ) );

				int readLength;
				try
				{
					readLength = this.Connection.Read( readBuffer, 0, readBuffer.Length );
				}
				catch
				{
					// A read error, like a zero-byte read below, makes ReceiveBody return false
					// rather than throw, unlike the base Execute helper.
					return false;
				}
				if( readLength == 0 )
				{
					// サーバーが切断した
					return false;
				}

				pending = new byte[readLength];
				Array.Copy( readBuffer, pending, readLength );
			}

			this.OnDataReceived( new DataReceiveArgs( this.mLength ) );

			// The body is copied into an exact-size array so that Body.Length equals BodyLength.
			this.mBody = new byte[this.mLength];
			for( int i=0; i<this.mLength; i++ )
			{
				this.mBody[i] = body[i];
			}

			this.OnReceiveCompleted( EventArgs.Empty );
			return true;
		}

		private byte[] ReceiveFromSocket( Socket socket )
		{
			byte[] buffer = new byte[ReceiveBufferSize];
			int readLength = socket.Receive( buffer );

			byte[] data = new byte[readLength];
			for( int i=0; i<readLength; i++ )
			{
				data[i] = buffer[i];
			}

			return data;
		}
	}
}
