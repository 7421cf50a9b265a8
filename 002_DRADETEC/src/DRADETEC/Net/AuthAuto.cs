/*
 * Chooses an SMTP AUTH mechanism from the server's EHLO reply and then hands each step to it.
 * Greeting always sends EHLO with the local host name. The first Connection call that finds an
 * AUTH line stores the chosen logon in a field. Later Connection and Logon calls forward to that
 * logon until Initialize clears it.
 */
namespace DRADETEC.Net
{
	using System;
	using System.Net;
	using System.Text.RegularExpressions;

	/// <summary>
	/// 自動選択のAUTH認証方式。
	/// </summary>
	public class AuthAuto : ISmtpLogon
	{
		private string userId;
		private string password;
		private ISmtpLogon logon;
		/// <summary>
		/// コンストラクタ
		/// </summary>
		/// <param name="UserID">ユーザーID</param>
		/// <param name="Password">パスワード</param>
		public AuthAuto(string UserID , string Password)
		{
			userId = UserID;
			password = Password;
			logon = null;
		}
		string ISmtpLogon.Greeting(string Receive)
		{
			return("EHLO " + Dns.GetHostName());
		}
		bool ISmtpLogon.Connection(string Receive , out string Send , out string LogMessage)
		{
			if(logon == null)
			{
				Regex regex = new Regex("250[ \\-]AUTH[ =](?<auth>.*)\r\n" , RegexOptions.IgnoreCase);
				Match m = regex.Match(Receive);
				if(m.Success)
				{
					string[] auth = m.Groups["auth"].Value.Split(' ');
					bool login = false;
					bool plain = false;
					bool cramMd5 = false;
					foreach(string item in auth)
					{
						switch(item.ToLower())
						{
							case "login" :
								login = true;
								break;
							case "plain" :
								plain = true;
								break;
							case "cram-md5" :
								cramMd5 = true;
								break;
						}
					}

					// Later checks overwrite earlier ones, so CRAM-MD5 beats PLAIN, which beats
					// LOGIN. With none of them listed, NullLogon is used. For example, "250-AUTH
					// LOGIN PLAIN" selects AuthPlain.
					logon = new NullLogon();
					if(login)
					{
						logon = new AuthLogin(userId , password);
					}
					if(plain)
					{
						logon = new AuthPlain(userId , password);
					}
					if(cramMd5)
					{
						logon = new AuthCramMd5(userId , password);
					}
				}
				else
				{
					// With no AUTH line, logon stays null, so the next reply is scanned again.
					Send = null;
					LogMessage = null;
					return(false);
				}
			}

			return(logon.Connection(Receive , out Send , out LogMessage));
		}

		bool ISmtpLogon.Logon
		{
			get
			{
				if(logon == null)
				{
					return(false);
				}
				return(logon.Logon);
			}
		}

		void ISmtpLogon.Initialize()
		{
			logon = null;
		}
	}
}
