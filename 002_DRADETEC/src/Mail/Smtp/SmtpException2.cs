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

		internal SmtpException2( SmtpSession e, string CommandString ):base( "予期せぬエラーが発生しました(code = " + e.LastReplyCode + ")\r\n" + CommandString + "\r\n" + e.GetReplyText( (int)e.LastReplyCode ) )
		{
			this.ReplyCode	= e.LastReplyCode;
			this.ServerMessage	= CommandString;
			this.ReplyText= e.GetReplyText( (int)this.ReplyCode );
			this.ReplyNumber = (int)this.ReplyCode;
		}

		internal SmtpException2( SmtpSession e, string CommandString, string ExceptionMessage ):base( ExceptionMessage )
		{
			this.ReplyCode	= e.LastReplyCode;
			this.ServerMessage	= CommandString;
			this.ReplyText= e.GetReplyText( (int)this.ReplyCode );
			this.ReplyNumber = (int)this.ReplyCode;
		}

		internal SmtpException2( ReplyCode e, string CommandString ):base( CommandString )
		{
			this.ReplyCode	= e;
			this.ServerMessage	= string.Empty;
			this.ReplyText= string.Empty;
			this.ReplyNumber = (int)this.ReplyCode;
		}
	}
}
