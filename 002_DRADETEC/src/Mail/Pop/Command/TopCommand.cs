/*
 * Sends "TOP n 0", which asks for a message's headers with zero body lines. Successful is the
 * negation of ReceiveBody.
 */
namespace Mail.Pop.Command
{
	internal class TopCommand : PopMultilineCommand
	{
		public TopCommand(int mailNumber , int size, bool isPriority) : base(mailNumber , size, isPriority)
		{}

		protected override void Execute()
		{
			base.Execute("TOP " + MailNumber + " 0", null);
			Successful = ReceiveBody()==false;
		}

	}
}
