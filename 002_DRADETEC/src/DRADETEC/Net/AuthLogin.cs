/*
 * Carries out SMTP AUTH LOGIN as a small state machine that the caller steps through, one server
 * reply at a time. Greeting supplies the EHLO line. Each later reply goes to Connection, which
 * returns true with the next command to send, or false when the exchange is over. The user ID and
 * then the password go out Base64-encoded after "334" replies, and a "235" reply sets Result,
 * which Logon reports. Initialize puts the object back at the start.
 */
using System;
using System.Text;
using System.Net;

namespace DRADETEC.Net
{
	public class AuthLogin : ISmtpLogon
	{
		private string UserID;
		private string Password;

		/// <summary>
		/// Status values: 0 start, 1 awaiting the user prompt, 2 awaiting the password prompt, 3
		/// awaiting the final reply, 4 finished.
		/// </summary>
		private int Status;
		private bool Result;

		public AuthLogin(string UserID, string Password)
		{
			this.UserID = UserID;
			this.Password = Password;
			Status = 0;
			Result = false;
		}

		#region ISmtpLogon メンバ

		string ISmtpLogon.Greeting(string ServiceDomain)
		{
			return "EHLO " + Dns.GetHostName();
		}

		bool ISmtpLogon.Connection(string ResponseCode, out string NextCommand, out string LogMessage)
		{
			switch (Status)
			{
				// The first call ignores ResponseCode, which is the EHLO reply, and always asks
				// for AUTH LOGIN.
				case 0:

					NextCommand = "AUTH LOGIN";
					LogMessage = null;
					Status = 1;

					return true;

				case 1:

					if (ResponseCode.StartsWith("334"))
					{
						// Encoding.ASCII turns characters outside ASCII into '?'. For example,
						// "ab" is sent as "YWI=".
						NextCommand =
							System.Convert.ToBase64String(Encoding.ASCII.GetBytes(UserID));
						LogMessage = null;
						Status = 2;
						return true;
					}
					else
					{
						NextCommand = null;
						LogMessage = null;
						// Any reply other than 334 ends the exchange and leaves Result false.
						Status = 4;
					}

					break;

				case 2:

					if (ResponseCode.StartsWith("334"))
					{
						NextCommand =
							System.Convert.ToBase64String(Encoding.ASCII.GetBytes(Password));
						LogMessage = null;
						Status = 3;
						return true;
					}
					else
					{
						NextCommand = null;
						LogMessage = null;
						Status = 4;
					}

					break;

				case 3:

					if (ResponseCode.StartsWith("235"))
					{
						NextCommand = null;
						LogMessage = null;
						Status = 4;
						Result = true;
					}
					else
					{
						NextCommand = null;
						LogMessage = null;
						Status = 4;
					}

					break;

				default:

					NextCommand = null;
					LogMessage = null;

					break;
			}

			// Every path that leaves the switch ends the exchange, on success and on failure
			// alike. Success is only visible through Logon.
			return false;
		}

		bool ISmtpLogon.Logon
		{
			get { return Result; }
		}

		void ISmtpLogon.Initialize()
		{
			Status = 0;
			Result = false;
		}

		#endregion
	}
}
