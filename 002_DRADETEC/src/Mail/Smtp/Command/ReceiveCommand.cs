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
			if(base.Execute(null))
			{
				data = session.LastResponse;
				return(data !=null );
			}
			error = new CommandResult(session , "" , "サーバーからのレスポンスがありませんでした。\r\n通信はタイムアウトしました。");
			return(false);
		}
	}
}
