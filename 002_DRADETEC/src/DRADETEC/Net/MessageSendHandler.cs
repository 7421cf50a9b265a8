namespace DRADETEC.Net
{
	/// <summary>
	/// データを送信した時に発生するイベントのデリゲート。
	/// </summary>
	/// <param name="sender">イベントを送出したクラス</param>
	/// <param name="e">イベント情報</param>
	public delegate void MessageSendHandler(object sender, MessageArgs e);
}
