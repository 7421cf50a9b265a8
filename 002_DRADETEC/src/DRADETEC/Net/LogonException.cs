/*
 * Exception type with no members of its own, created only through an internal parameterless
 * constructor.
 */
namespace DRADETEC.Net
{
	using System;

	/// <summary>
	/// サーバーへのログオンに失敗した時に発生する例外。
	/// </summary>
	public class LogonException : Exception
	{
		internal LogonException()
			: base()
		{}
	}
}
