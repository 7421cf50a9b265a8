/*
 * Carries a server certificate that failed the platform's checks to CertificateValidation
 * handlers, and takes their decision back through Cancel.
 */
using System;
using System.Net.Security;
using System.Security.Cryptography.X509Certificates;

namespace DRADETEC.Net
{
	/// <summary>
	/// サーバー証明書の検証に使う情報
	/// </summary>
	public class CertificateValidationArgs : EventArgs
	{
		/// <summary>trueの時は証明書を受け入れない（既定値はtrue）</summary>
		public bool Cancel;
		/// <summary>リモート側で提示された証明書</summary>
		public readonly X509Certificate Certificate;
		/// <summary>リモート側で指定された証明書チェーン</summary>
		public readonly X509Chain Chain;
		/// <summary>検証で見つかったエラー</summary>
		public readonly SslPolicyErrors SslPolicyErrors;

		/// <summary>
		/// 生成
		/// </summary>
		/// <param name="certificate"></param>
		/// <param name="chain"></param>
		/// <param name="sslPolicyErrors"></param>
		internal CertificateValidationArgs( X509Certificate certificate, X509Chain chain, SslPolicyErrors sslPolicyErrors )
		{
			// Rejection is the default: a handler must set Cancel to false for the certificate to
			// be accepted, so with no handler it is refused.
			this.Cancel = true;
			this.Certificate = certificate;
			this.Chain = chain;
			this.SslPolicyErrors = sslPolicyErrors;
		}
	}
}
