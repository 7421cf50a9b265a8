/*
 * Parses SMTP reply lines into entries keyed by three-digit code. ExtractLine takes one CRLF line
 * from the front of a buffer, merges it into the entry with the same code, records whether more
 * lines follow, and appends the line to the transcript. A reply counts as completed once a line
 * without the '-' continuation mark arrives, which is what CompletedReplyCount and
 * HasCompletedReply look for.
 */
using System;
using System.Net.Sockets;
using System.Collections;

namespace Mail.Smtp.Command
{
	internal partial class SmtpSession
	{
		string mLastResult;
		int mLastCode;

		ArrayList mResult;

		public int CompletedReplyCount
		{
			get
			{
				int count = 0;

				// Counts every entry whose last line was final; in a fresh session this becomes 1
				// when the first full reply is parsed.
				foreach( ReplyEntry res in this.mResult )
				{
					if( res.IsContinued == false )
					{
						count++;
					}
				}

				return count;
			}
		}

		public string Transcript
		{
			get{ return this.mLastResult; }
		}

		public string GetReplyText( int code )
		{
			foreach( ReplyEntry res in this.mResult )
			{
				if( res.ReplyNumber == code )
				{
					return res.Message;
				}
			}

			return null;
		}

		public ReplyCode LastReplyCode
		{
			get{ return (ReplyCode)this.mLastCode; }
		}

		public SmtpSession()
		{
			this.mResult = new ArrayList();
			this.mLastResult = string.Empty;
		}

		public SmtpSession( SmtpSession Command, ReplyCode Code )
		{
			// Shares the given session's entry list rather than copying it, and overrides only the
			// last code.
			this.mResult = Command.mResult;
			this.mLastResult = Command.mLastResult;
			this.mLastCode = (int)Code;
		}

		public void Reset()
		{
			this.mResult = new ArrayList();
			this.mLastResult = string.Empty;
			this.mLastCode = 0;
		}

		public bool HasCompletedReply( ReplyCode code )
		{
			foreach( ReplyEntry res in this.mResult )
			{
				if( res.ReplyNumber == (int)code && res.IsContinued == false )
				{
					return true;
				}
			}

			return false;
		}

		public string ExtractLine( string Message, string CrLf )
		{
			string retString = Message;

			if( retString.IndexOf( CrLf ) != -1 )
			{
				// One line, including its CRLF, is cut off and the rest is returned for the next
				// call. Input without a CRLF comes back unchanged.
				string line = retString.Substring( 0, retString.IndexOf( CrLf ) + CrLf.Length );
				retString = retString.Substring( line.Length );

				int resCode;
				bool continued;

				if( this.IsAllNumeric( line, 0, 3 ) )
				{
					// 3桁の数字で始まる行の場合は特別扱い
					resCode = int.Parse( line.Substring( 0, 3 ) );
					// A '-' as the fourth character marks a continuation: "250-SIZE\r\n" is
					// continued, while "250 OK\r\n" is final.
					continued = line[3] == '-';
				}
				else
				{
					// A line that does not start with three digits is treated as a continuation of
					// the most recent entry's code.
					resCode = ((ReplyEntry)this.mResult[this.mResult.Count-1]).ReplyNumber;
					continued = true;
				}

				// The text after the code and separator, still ending in CRLF, is appended to the
				// entry with the same code. So "250-a\r\n" then "250 b\r\n" give one entry with
				// the message "a\r\nb\r\n", marked final.
				string msg = line.Substring( 4 );
				ReplyEntry tempResult = new ReplyEntry( resCode );

				foreach( ReplyEntry res in this.mResult )
				{
					if( res.ReplyNumber == resCode )
					{
						res.AddMessage( msg );
						res.IsContinued = continued;
						tempResult = null;
						break;
					}
				}

				if( tempResult != null )
				{
					tempResult.AddMessage( msg );
					tempResult.IsContinued = continued;
					this.mResult.Add( tempResult );
				}

				this.mLastResult += line;
				this.mLastCode = resCode;
			}

			return retString;
		}

		private bool IsAllNumeric( string str, int index, int len )
		{
			for( int i=index; i<index+len; i++ )
			{
				if( str.Length <= i )
				{
					return false;
				}

				char c = str[i];
				// Only ASCII 0–9 count; char.IsDigit would also accept other Unicode digits.
				if( c != '0' && c != '1' && c != '2' && c != '3' && c != '4'
					&& c != '5' && c != '6' && c != '7' && c != '8' && c != '9' )
				{
					return false;
				}
			}

			return true;
		}

		// 応答エントリクラス(private)
		private partial class ReplyEntry
		{
			public readonly int ReplyNumber;
			public bool IsContinued;

			string mMessage;

			public ReplyEntry( int code )
			{
				this.ReplyNumber = code;
			}

			public string Message
			{
				get{ return this.mMessage; }
			}

			public void AddMessage( string msg )
			{
				this.mMessage += msg;
			}
		}
	}
}
