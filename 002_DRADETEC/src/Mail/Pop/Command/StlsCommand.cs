using System;

namespace Mail.Pop.Command
{
	/// <summary>
	/// STLSコマンドを行うクラス
	/// </summary>
	internal class StlsCommand:PopCommand
	{
		/// <summary>
		/// StlsCommand クラスの新しいインスタンスを初期化します
		/// </summary>
		public StlsCommand():base( false, false )
		{
		}

		/// <summary>
		/// STLSを送信する
		/// </summary>
		protected override void Execute()
		{
			string res = this.Execute( "STLS ", "\r\n" );
			this.Successful = !res.StartsWith( "+OK" );
		}
	}
}
