/*
 * Logon for servers that need no authentication. It sends EHLO with the local host name, ends the
 * exchange at once, and always reports success.
 */
using System.Net;

namespace DRADETEC.Net
{
	class NullLogon : ISmtpLogon
	{
		#region ISmtpLogon メンバ

		string ISmtpLogon.Greeting(string ServiceDomain)
		{
			return "EHLO " + Dns.GetHostName();
		}

		bool ISmtpLogon.Connection(string ResponseCode, 
			out string NextCommand, out string LogMessage)
		{
			NextCommand = null;
			LogMessage = null;

			return false;
		}

		bool ISmtpLogon.Logon
		{
			get { return true; }
		}

		void ISmtpLogon.Initialize()
		{
		}

		#endregion
	}
}
