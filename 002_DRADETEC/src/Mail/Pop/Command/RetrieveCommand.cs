namespace Mail.Pop.Command
{
	class RetrieveCommand : PopMultilineCommand
	{
		public RetrieveCommand(int mid, int size, bool isContinous)
			: base(mid, size, isContinous)
		{ }

		#region PopCommand メンバ

		protected override void Execute()
		{
			Execute("RETR " + InitialBufferSize.ToString(), null);
			Successful = !ReceiveBody();
		}

		#endregion
	}
}
