/*
 * Sends QUIT and waits for a reply. A send or read failure stores a timeout SmtpException2 and
 * returns false.
 */
namespace Mail.Smtp.Command
{
	/// <summary>
	/// Quitコマンドを行うクラス
	/// </summary>
	internal class QuitCommand:SmtpCommand
	{
		/// <summary>
		/// QuitCommand クラスの新しいインスタンスを初期化します
		/// </summary>
		public QuitCommand()
		{
		}

		/// <summary>
		/// QUITを送信し、返ってきた結果と、送信した文字列を返す
		/// </summary>
		/// <returns>返ってきた結果を返す</returns>
		protected override bool Execute()
		{
			string res = null;

			if( this.Send( "QUIT" ) )
			{
				// Success is judged from the session transcript, not from a reply code.
				res = this.session.Transcript;
			}
			else
			{
				this.error	= new SmtpException2( this.session, string.Empty, "サーバーからのレスポンスがありませんでした。\r\n通信はタイムアウトしました。" );
				return false;
			}

			if( res == null )
			{
				return false;
			}

			return true;
		}
	}
}
