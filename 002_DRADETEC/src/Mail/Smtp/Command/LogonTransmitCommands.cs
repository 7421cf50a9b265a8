/*
 * SMTP commands as SmtpCommand subclasses. Each sends one line with Send. When Send returns false,
 * the command records an SmtpException2 with a timeout message and returns false. Otherwise it
 * checks the reply, usually through session.LastReplyCode, and records an error for an unexpected
 * code. LogonCommand hands the exchange over to an ISmtpLogon, starting from the reply to an
 * earlier EhloCommand and sending whatever the logon asks for until it stops. It then fails the
 * command unless the logon reports success.
 */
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

			// An empty command is passed to Send, and the reply text is then taken from
			// session.Transcript.
			if (Send(""))
			{
				stamp = session.Transcript;
			}
			else
			{
				error =
					new SmtpException2(session,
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

	class LogonCommand : SmtpCommand
	{
		/// <summary>
		/// Matches "250-SIZE 1024" or "250 SIZE 1024" and captures the digits as SIZE.
		/// </summary>
		const string COMMAND_SEARCH_PATTERN = "250( |\\-)SIZE *(?<SIZE>[\\d]+)";
		/// <summary>
		/// Matches "250-STARTTLS" or "250 STARTTLS" in an EHLO reply.
		/// </summary>
		const string STARTTLS_SEARCH_PATTERN = "250( |\\-)STARTTLS";
		static Regex CommandsPattern = new Regex(COMMAND_SEARCH_PATTERN, RegexOptions.Compiled);
		static Regex STARTTLSPattern = new Regex(STARTTLS_SEARCH_PATTERN, RegexOptions.Compiled);
		readonly ISmtpLogon Logon;
		readonly EhloCommand Ehlo;
		public LogonCommand(ISmtpLogon Logon, EhloCommand Ehlo)
		{
			this.Logon = Logon;
			this.Ehlo = Ehlo;
		}

		protected override bool Execute()
		{
			// EHLOの応答から始め、ログオン方式が求める限り送受信する
			string response = Ehlo.Response;
			string send, log;
			// With AuthLogin the exchange runs like this: EHLO reply, AUTH LOGIN; 334, user; 334,
			// password; then 235 ends the loop. With NullLogon or PopBeforeSMTP, nothing is sent.
			while (Logon.Connection(response, out send, out log))
			{
				// 応答は1往復ごとに読み直す
				session.Reset();
				if (!Send(send))
				{
					error =
						new SmtpException2(session,
										 String.Empty,
										 "サーバーからのレスポンスがありませんでした。\r\n通信はタイムアウトしました。");
					return false;
				}
				response = session.Transcript;
			}

			// The final check happens after the loop, so a logon that stops early on a bad reply
			// is reported here.
			if (!Logon.Logon)
			{
				error =
					new SmtpException2(session,
									 String.Empty,
									 "認証に失敗しました。");
				return false;
			}

			return true;
		}
	}

	class StartTlsCommand : SmtpCommand
	{
		public StartTlsCommand()
		{
		}

		protected override bool Execute()
		{
			if (!Send("STARTTLS"))
			{
				error =
					new SmtpException2(session,
									 String.Empty,
									 "サーバーからのレスポンスがありませんでした。\r\n通信はタイムアウトしました。");
				return false;
			}

			// The TLS upgrade can only follow a ServiceReady reply.
			if (session.LastReplyCode != ReplyCode.ServiceReady)
			{
				error =
					new SmtpException2(session,
									 String.Empty,
									 "STARTTLSを開始できませんでした。");
				return false;
			}

			return true;
		}
	}

	class ResetCommand : SmtpCommand
	{
		public ResetCommand()
		{
		}

		protected override bool Execute()
		{
			if (!Send("RSET"))
			{
				error =
					new SmtpException2(session,
									 String.Empty,
									 "サーバーからのレスポンスがありませんでした。\r\n通信はタイムアウトしました。");
				return false;
			}

			ReplyCode respone = session.LastReplyCode;

			// The reset counts as done only with an Ok reply.
			if (respone != ReplyCode.Ok)
			{
				error =
					new SmtpException2(session,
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
			// The address is placed inside angle brackets exactly as given.
			if (!Send("MAIL FROM: <" + Address + ">"))
			{
				error =
					new SmtpException2(session,
									 String.Empty,
									 "サーバーからのレスポンスがありませんでした。\r\n通信はタイムアウトしました。");
				return false;
			}

			ReplyCode respone = session.LastReplyCode;

			if (respone != ReplyCode.Ok)
			{
				error =
					new SmtpException2(session,
									 String.Empty,
									 "差出人登録に失敗しました。");
				return false;
			}

			return true;
		}
	}
}
