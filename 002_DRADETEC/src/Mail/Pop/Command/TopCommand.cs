namespace Mail.Pop.Command
{
	internal class TopCommand : PopMultilineCommand
	{
		public TopCommand(int s , int l, bool t) : base(s , l, t)
		{}

		protected override void Execute()
		{
			base.Execute("TOP " + InitialBufferSize + " 0", null);
			Successful = ReceiveBody()==false;
		}

	}
}
