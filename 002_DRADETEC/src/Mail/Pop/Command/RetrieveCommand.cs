/*
 * POP RETR command: sends RETR with the message number, then reads the multiline body. Successful
 * is set to the negation of ReceiveBody's result.
 */
namespace Mail.Pop.Command
{
	class RetrieveCommand : PopMultilineCommand
	{
		public RetrieveCommand(int mailNumber, int size, bool isPriority)
			: base(mailNumber, size, isPriority)
		{ }

		#region PopCommand メンバ

		protected override void Execute()
		{
			Execute("RETR " + MailNumber.ToString(), null);
			Successful = !ReceiveBody();
		}

		#endregion
	}
}
