namespace DRADETEC.Net
{
	/// <summary>
	/// POP3サーバーへのログオン方式のインターフェース
	/// </summary>
	public interface IPopLogon
	{
		/// <summary>
		/// サーバーとの接続時に実行される。
		/// </summary>
		/// <param name="Receive">サーバーからのメッセージを知らせる変数</param>
		/// <param name="Send">サーバーへ送るメッセージを格納する変数</param>
		/// <returns>サーバーへSendでのメッセージ送信が必要ならtrue。</returns>
		bool Connection(string Receive , out string Send);

		/// <summary>
		/// 切断時に実行する。
		/// </summary>
		/// <param name="Receive">サーバーからのメッセージを知らせる変数</param>
		/// <param name="Send">サーバーへ送るメッセージを格納する変数</param>
		/// <returns>サーバーへSendでのメッセージ送信が必要ならtrue。</returns>
		bool Exit(string Receive , out string Send);
		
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
