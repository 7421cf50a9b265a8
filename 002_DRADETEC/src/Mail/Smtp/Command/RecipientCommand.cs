/*
 * Sends one RCPT TO for the stored address and fails unless the last reply code is Ok.
 */
using System;

namespace Mail.Smtp.Command
{
	/// <summary>
	/// Rcptコマンドを行うクラス
	/// </summary>
	internal class RecipientCommand:SmtpCommand
	{
		string mArriveMailAddress;

		/// <summary>
		/// RecipientCommand クラスの新しいインスタンスを初期化します
		/// </summary>
		/// <param name="mArriveMailAddress">
		/// 目的のメールアドレスを指定します
		/// </param>
		public RecipientCommand( string mArriveMailAddress )
		{
			this.mArriveMailAddress = mArriveMailAddress;
		}

		/// <summary>
		/// RCPTを送信し、返ってきた結果と、送信した文字列を返す
		/// </summary>
		/// <returns>返ってきた結果を返す</returns>
		protected override bool Execute()
		{
			// CR and LF are stripped so the address stays on one command line. A null address
			// becomes empty, which sends "RCPT TO: <>".
			string address = ( this.mArriveMailAddress ?? string.Empty ).Replace( "\r", string.Empty ).Replace( "\n", string.Empty );

			if( this.Send( "RCPT TO: <" + address + ">" ) == false )
			{
				this.error= new SmtpException2( this.session, string.Empty, "サーバーからのレスポンスがありませんでした。\r\n通信はタイムアウトしました。" );
				return false;
			}

			// LastReplyCode is the code of the last reply line parsed.
			ReplyCode code	= this.session.LastReplyCode;
			if( code != ReplyCode.Ok )
			{
				this.error= new SmtpException2( this.session, string.Empty, "あて先登録に失敗しました。" );
				return false;
			}

			return true;
		}
	}
}
