/*
 * Runs SMTP CRAM-MD5 authentication as a state machine driven by repeated Connection calls. State
 * 0 sends the AUTH command. State 1 answers a 334 challenge with the computed response. State 2
 * records success when the reply starts with 235. State 3 ends the exchange by returning false.
 * Initialize rewinds to state 0 and clears the result so the object can be reused.
 */
namespace DRADETEC.Net
{
	using System;
	using System.Net;
	using Mail.Smtp;

	/// <summary>
	/// CRAM-MD5認証方式
	/// </summary>
	public class AuthCramMd5 : ISmtpLogon
	{
		private string userId;
		private string password;
		private int state;
		private bool logoned;
		/// <summary>
		/// コンストラクタ
		/// </summary>
		/// <param name="UserID">ユーザーID</param>
		/// <param name="Password">パスワード</param>
		public AuthCramMd5(string UserID , string Password)
		{
			userId = UserID;
			password = Password;
			state = 0;
			logoned = false;
		}

		string ISmtpLogon.Greeting(string Receive)
		{
			return "EHLO " + Dns.GetHostName();
		}

		bool ISmtpLogon.Connection(string Receive , out string Send , out string LogMessage)
		{
			switch(state)
			{
				case 0:
					Send = ("AUTH CRAM-MD5");
					LogMessage = null;
					state = 1;
					return(true);
				case 1 :
					if(Receive.StartsWith("334"))
					{
						// The Base64 challenge is the second space-separated token, as in "334
						// <challenge>".
						string base64auth = Receive.Split(' ')[1].Trim();
						CramMd5Response cramMd5Response = new CramMd5Response(base64auth , userId , password);

						Send = (cramMd5Response.ComputeResponse());
						LogMessage = null;
						state = 2;
						return(true);
					}
					else
					{
						Send = (null);
						LogMessage = (null);
						state = 3;
						return(false);
					}
				case 2 :
					if(Receive.StartsWith("235"))
					{
						Send = (null);
						LogMessage = (null);
						state = 3;
						logoned = true;
					}
					else
					{
						Send = (null);
						LogMessage = (null);
						state = 3;
					}
					return(false);
				default :
					Send = (null);
					LogMessage = (null);
					return(false);
			}
		}

		bool ISmtpLogon.Logon
		{
			get
			{
				return(logoned);
			}
		}

		void ISmtpLogon.Initialize()
		{
			state = 0;
			logoned = false;
		}
	}
}
