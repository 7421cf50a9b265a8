namespace DRADETEC.Net
{
	/// <summary>
	/// データの受信が完了した時に発生するイベントのデリゲート。
	/// </summary>
	/// <param name="sender">イベントを送出したクラス</param>
	/// <param name="e">イベント情報</param>
	public delegate void DataLoadedHandler(object sender, DataLoadedArgs e);
}
