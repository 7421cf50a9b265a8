namespace DRADETEC.Net
{
	/// <summary>
	/// サーバー証明書の検証を行うデリゲート。
	/// </summary>
	/// <param name="sender">イベントを送出したクラス</param>
	/// <param name="e">イベント情報</param>
	public delegate void CertificateValidationHandler(object sender, CertificateValidationArgs e);
}
