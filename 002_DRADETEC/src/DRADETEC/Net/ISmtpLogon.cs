namespace DRADETEC.Net
{
	/// <summary>
	/// SMTPサーバーにログオンする方式のためのクラスのインターフェース
	/// </summary>
	public interface ISmtpLogon
	{
		/// <summary>
		/// サーバーから歓迎メッセージを受け取った直後に実行される。
		/// </summary>
		/// <param name="Receive">サーバーからのメッセージを知らせる変数</param>
		/// <returns>Sendに送るべきメッセージを返す。</returns>
		string Greeting(string Receive);

		/// <summary>
		/// サーバーとの接続時に実行される。
		/// </summary>
		/// <param name="Receive">サーバーからのメッセージを知らせる変数</param>
		/// <param name="Send">サーバーへ送るメッセージを格納する変数</param>
		/// <param name="LogMessage">ログとして残すメッセージを含む変数</param>
		/// <returns>サーバーへSendでのメッセージ送信が必要ならtrue。</returns>
		bool Connection(string Receive , out string Send , out string LogMessage);
		
		/// <summary>
		/// サーバーへのログオンが成功したかどうか判断する。
		/// </summary>
		bool Logon
		{
			get;
		}

		/// <summary>
		/// ログオン方式を再利用する場合の初期化
		/// </summary>
		void Initialize();
	}
}
