/*
 * Stands in for SMTP authentication with a POP logon. DataLoadedArgs only carries an error flag.
 * The constructors chain down to the PopClient one, choosing APOP or basic POP logon on the way.
 * Connection sends no SMTP command. It runs the POP check through Client.CheckMail, stores the
 * outcome for Logon, and returns false so the SMTP side moves straight on.
 */
using System;
using Mail.Smtp.Command;

namespace DRADETEC.Net
{
	public class DataLoadedArgs : System.EventArgs
	{
		public readonly bool Error;
		public DataLoadedArgs(bool Error)
		{
			this.Error = Error;
		}
	}

	/// <summary>
	/// サーバー上のPOP機能でSMTP認証を代替する方法
	/// </summary>
	public class PopBeforeSMTP : ISmtpLogon
	{
		bool result;
		PopClient Client;

		/// <summary>
		/// Builds an APopLogon when ApopLogon is true, and a BasicPopLogon otherwise.
		/// </summary>
		private static IPopLogon GetPopLogon(string UserID, string Password, bool ApopLogon)
		{
			if (ApopLogon)
				return new APopLogon(UserID, Password);
			else
				return new BasicPopLogon(UserID, Password);
		}

		public PopBeforeSMTP(string UserID, string Password, System.Net.IPAddress Address, int Port, bool ApopLogon)
			: this(GetPopLogon(UserID,Password,ApopLogon),Address,Port)
		{ }

		/// <summary>
		/// Without the flag, basic POP logon is used.
		/// </summary>
		public PopBeforeSMTP(string UserID, string Password, System.Net.IPAddress Address, int Port)
			: this(GetPopLogon(UserID, Password, false), Address, Port)
		{ }

		public PopBeforeSMTP(IPopLogon PopLogon, System.Net.IPAddress Address, int Port)
			: this(new PopClient(PopLogon, Address, Port))
		{ }

		public PopBeforeSMTP(PopClient PopClient)
		{
			this.Client = PopClient;
			result = false;
		}

		#region ISmtpLogon メンバ

		string ISmtpLogon.Greeting(string ServiceDomain)
		{
			return "EHLO " + System.Net.Dns.GetHostName();
		}

		bool ISmtpLogon.Connection(string ResponseCode, out string NextCommand, out string LogMessage)
		{
			NextCommand = null;
			LogMessage = null;
			// Each call runs the POP check again, and the latest outcome replaces any earlier one.
			result = Client.CheckMail();

			return false;
		}

		bool ISmtpLogon.Logon
		{
			get { return result; }
		}

		void ISmtpLogon.Initialize()
		{
			this.result = false;
		}

		#endregion
	}
}
