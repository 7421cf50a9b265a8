/*
 * Runs the SMTP AUTH PLAIN exchange as a small state machine. Connection is called once per server
 * reply and returns true with the next command to send, or false when nothing further is to be
 * sent; after that, Logon reports whether the server accepted the credentials. Initialize rewinds
 * the machine for another attempt.
 */
using System;
using System.Text;
using System.Net;
using System.Net.Sockets;

namespace DRADETEC.Net
{
	/// <summary>
	/// PLAIN認証を行うクラス
	/// </summary>
	public class AuthPlain:ISmtpLogon
	{
		string UserID, Password;

		/// <summary>
		/// 0 = send AUTH PLAIN, 1 = await 334, 2 = await 235, 3 = finished.
		/// </summary>
		int Step;
		bool Success;

		/// <summary>
		/// AuthPlain クラスの新しいインスタンスを初期化します。
		/// </summary>
		/// <param name="UserID">SMTPアカウント用のユーザーIDを渡します</param>
		/// <param name="Password">SMTPアカウント用のパスワードを渡します</param>
		public AuthPlain( string UserID, string Password )
		{
			this.UserID		= UserID;
			this.Password	= Password;

			this.Step		= 0;
			this.Success	= false;
		}

		string ISmtpLogon.Greeting( string host )
		{
			return "EHLO " + Dns.GetHostName();
		}

		bool ISmtpLogon.Connection( string response, out string command, out string logMessage )
		{
			switch( this.Step )
			{
				case 0:
					command		= "AUTH PLAIN";
					logMessage	= null;
					this.Step	= 1;
					return true;

				case 1:
					if( response.StartsWith( "334" ) )
					{
						Encoding enc		= Encoding.ASCII;
						// The credentials are the user ID twice and then the password,
						// NUL-separated, ASCII-encoded and Base64-encoded, and they are sent in
						// answer to the 334 prompt.
						command			= Convert.ToBase64String( enc.GetBytes( this.UserID + "\0" + this.UserID + "\0" + this.Password ) );
						logMessage		= null;
						this.Step		= 2;
						return true;
					}
					else
					{
						command		= null;
						logMessage	= null;
						this.Step		= 3;
						return false;
					}

				case 2:
					if( response.StartsWith( "235" ) )
					{
						command		= null;
						logMessage	= null;
						this.Step		= 3;
						this.Success	= true;
					}
					else
					{
						command		= null;
						logMessage	= null;
						this.Step		= 3;
					}

					// Both outcomes end the exchange; only a 235 reply sets Success.
					return false;

				default:
					command		= null;
					logMessage	= null;
					return false;
			}
		}

		bool ISmtpLogon.Logon
		{
			get{ return this.Success; }
		}

		void ISmtpLogon.Initialize()
		{
			this.Step = 0;
			this.Success	= false;
		}
	}
}
