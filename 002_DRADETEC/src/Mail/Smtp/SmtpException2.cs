/*
 * SMTP failure carrying the session's last reply code and that code's text. The first constructor
 * builds its message from the code, the command string and the reply text. The second uses a given
 * message. The third takes a code directly and leaves the text fields empty.
 */
using System;
using Mail.Smtp.Command;

namespace Mail.Smtp
{
	internal class SmtpException2:Exception
	{
		internal readonly ReplyCode ReplyCode;
		public readonly int ReplyNumber;
		public readonly string ServerMessage;
		public readonly string ReplyText;

		internal SmtpException2( SmtpSession Session, string CommandString ):base( "予期せぬエラーが発生しました(code = " + Session.LastReplyCode + ")\r\n" + CommandString + "\r\n" + Session.GetReplyText( (int)Session.LastReplyCode ) )
		{
			this.ReplyCode	= Session.LastReplyCode;
			this.ServerMessage	= CommandString;
			// ReplyText is the message of the first entry recorded with that code, or null if
			// there is none.
			this.ReplyText= Session.GetReplyText( (int)this.ReplyCode );
			this.ReplyNumber = (int)this.ReplyCode;
		}

		internal SmtpException2( SmtpSession Session, string CommandString, string ExceptionMessage ):base( ExceptionMessage )
		{
			this.ReplyCode	= Session.LastReplyCode;
			this.ServerMessage	= CommandString;
			this.ReplyText= Session.GetReplyText( (int)this.ReplyCode );
			this.ReplyNumber = (int)this.ReplyCode;
		}

		internal SmtpException2( ReplyCode Code, string CommandString ):base( CommandString )
		{
			this.ReplyCode	= Code;
			this.ServerMessage	= string.Empty;
			this.ReplyText= string.Empty;
			this.ReplyNumber = (int)this.ReplyCode;
		}
	}
}
