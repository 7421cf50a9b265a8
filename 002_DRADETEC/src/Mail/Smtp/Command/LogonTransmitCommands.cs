using System;
using System.Text.RegularExpressions;
using DRADETEC.Net;

namespace Mail.Smtp.Command
{
	class ReadResponseCommand : SmtpCommand
	{
		public ReadResponseCommand()
		{
		}

		protected override bool Execute()
		{
			string stamp = null;

			if (TransmitWaitRecive(""))
			{
				stamp = session.Respone;
			}
			else
			{
				error =
					new CommandResult(session,
									 String.Empty,
									 "サーバーからのレスポンスがありませんでした。\r\n通信はタイムアウトしました。");
				return false;
			}

			if (stamp == null)
			{
				//接続にに失敗
				return false;
			}

			return true;
		}
	}

	class EhloCommand2 : SmtpCommand
	{
		const string COMMAND_SEARCH_PATTERN = "250( |\\-)SIZE *(?<SIZE>[\\d]+)";
		const string STARTTLS_SEARCH_PATTERN = "250( |\\-)STARTTLS";
		static Regex CommandsPattern = new Regex(COMMAND_SEARCH_PATTERN, RegexOptions.Compiled);
		static Regex STARTTLSPattern = new Regex(STARTTLS_SEARCH_PATTERN, RegexOptions.Compiled);
		readonly ISmtpLogon Logon;
		public EhloCommand2(ISmtpLogon Logon, EhloCommand Commands)
		{
			this.Logon = Logon;
			this.Commands = Commands;
		}
	}

	class ResetCommand : SmtpCommand
	{
		public ResetCommand()
		{
		}

		protected override bool Execute()
		{
			if (!TransmitWaitRecive("RSET"))
			{
				error =
					new CommandResult(session,
									 String.Empty,
									 "サーバーからのレスポンスがありませんでした。\r\n通信はタイムアウトしました。");
				return false;
			}

			ReplyCode respone = session.ResponeCode;

			if (respone != ReplyCode.OperationSuccess_250)
			{
				error =
					new CommandResult(session,
									 String.Empty,
									 "通信を初期化できませんでした。");
				return false;
			}

			return true;
		}
	}

	class MailFromCommand : SmtpCommand
	{
		string Address;

		public MailFromCommand(string Address)
		{
			this.Address = Address;
		}

		protected override bool Execute()
		{
			if (!TransmitWaitRecive("MAIL FROM: <" + Address + ">"))
			{
				error =
					new CommandResult(session,
									 String.Empty,
									 "サーバーからのレスポンスがありませんでした。\r\n通信はタイムアウトしました。");
				return false;
			}

			ReplyCode respone = session.ResponeCode;

			if (respone != ReplyCode.OperationSuccess_250)
			{
				error =
					new CommandResult(session,
									 String.Empty,
									 "差出人登録に失敗しました。");
				return false;
			}

			return true;
		}
	}
}
