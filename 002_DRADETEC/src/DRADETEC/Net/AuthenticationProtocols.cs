namespace DRADETEC.Net
{
	/// <summary>
	/// 暗号化方式の列挙型
	/// </summary>
	public enum AuthenticationProtocols
	{
		/// <summary>
		/// 非暗号化
		/// </summary>
		None,
		/// <summary>
		/// 強制SSL暗号化
		/// </summary>
		SSL,
		/// <summary>
		/// 強制TLS暗号化
		/// </summary>
		TLS,
		/// <summary>
		/// 可能ならTLS暗号化
		/// </summary>
		TryTLS
		
	}
}
