using System;
using DRADETEC.Pop;

namespace Mail.Pop.Command
{
	/// <summary>
	/// 指定したメッセージの削除を行う
	/// </summary>
	internal class DeleteCommand : PopCommand
	{
		/// <summary>メール番号</summary>
		private readonly int MailNumber;
		
		/// <summary>
		/// 生成
		/// </summary>
		/// <param name="No">削除するメール番号</param>
		/// <param name="IsPriority"></param>
		public DeleteCommand(int No, bool IsPriority):base(IsPriority,false)
		{
			MailNumber = No;
		}

		/// <summary>
		/// 削除コマンドを送信して返答のチェックを行う
		/// </summary>
		protected override void Execute()
		{
			string Response = this.Execute(
				"DELE " + MailNumber.ToString(), 
				PopConnection.LineEnd);
			this.Successful = ( Response.StartsWith("+OK") == false );
		}
	}
}
