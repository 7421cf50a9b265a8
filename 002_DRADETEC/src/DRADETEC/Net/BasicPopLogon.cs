/*
 * Answers each server reply during POP logon with the next command: USER, then PASS, then marks
 * the logon as done. The caller passes each reply to Connection and sends SendData for as long as
 * it returns true. Initialize must run before reuse, because _Step and _LogonEnable keep their
 * values between sessions.
 */
using System;

namespace DRADETEC.Net
{
	/// <summary>
	/// USERコマンドとPASSコマンドでログオン認証するクラス
	/// </summary>
	public class BasicPopLogon : IPopLogon
	{
		/// <summary>ユーザーID</summary>
		private string _UserID;
		/// <summary>パスワード</summary>
		private string _Password;
		/// <summary>現在のステップ</summary>
		private int _Step;
		/// <summary>ログオンに成功したらtrue</summary>
		private bool _LogonEnable;


		/// <summary>
		/// コンストラクタ
		/// </summary>
		/// <param name="UserID"></param>
		/// <param name="Password"></param>
		public BasicPopLogon(string UserID, string Password)
		{
			this._UserID = UserID;
			this._Password = Password;
			this._Step = 0;
			this._LogonEnable = false;
		}

		bool IPopLogon.Connection(string ReceiveData,out string SendData)
		{
			// Any reply not starting with +OK, in any letter case, ends the exchange with nothing
			// to send and leaves Logon false.
			if(ReceiveData.ToUpper().StartsWith("+OK") == false)
			{
				SendData = null;
				return false;
			}
			switch(this._Step)
			{
				case 0:
					SendData = "USER " + this._UserID;
					this._Step = 1;
					return true;

				case 1:
					SendData = "PASS " + this._Password;
					this._Step = 2;
					return true;

				// The +OK after PASS ends the exchange. Here false with a null SendData means
				// success, and only Logon tells it apart from failure.
				case 2:
					SendData = null;
					this._Step = 3;
					this._LogonEnable = true;
					return false;

				default:
					SendData = null;
					return false;
			}
		}

		bool IPopLogon.Exit(string ReceiveData,out string SendData)
		{
			SendData = "QUIT";
			return false;
		}

		void IPopLogon.Initialize()
		{
			this._LogonEnable = false;
			this._Step = 0;
		}

		bool IPopLogon.Logon
		{
			get { return this._LogonEnable; }
		}
	}
}
