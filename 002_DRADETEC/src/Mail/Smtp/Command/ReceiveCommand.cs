/*
 * Calls Send with no command text and keeps the transcript as Reply. If Send fails, an
 * SmtpException2 carrying a no-response timeout message is stored in error.
 */
namespace Mail.Smtp.Command
{
	using DRADETEC.Net;

	internal class ReceiveCommand : SmtpCommand
	{
		private string data;

		public string Reply
		{
			get
			{
				return(data);
			}
		}

		public ReceiveCommand()
		{}


		protected override bool Execute()
		{
			if(Send((string)null))
			{
				data = session.Transcript;
				return(data !=null );
			}
			error = new SmtpException2(session , "" , "サーバーからのレスポンスがありませんでした。\r\n通信はタイムアウトしました。");
			return(false);
		}
	}
}
