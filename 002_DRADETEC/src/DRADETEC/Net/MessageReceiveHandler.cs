namespace DRADETEC.Net
{
	/// <summary>
	/// データを受信した時に発生するイベントのデリゲート。
	/// </summary>
	/// <param name="sender">イベントを送出したクラス</param>
	/// <param name="e">イベント情報</param>
	public delegate void MessageReceiveHandler(object sender, MessageArgs e);
}
