/*
 * Sends UIDL and reads up to the dot terminator into UidlResponse. Successful is set to true
 * exactly when no text came back.
 */
namespace Mail.Pop.Command
{
	internal class UidlCommand : PopCommand
	{
		private string result;

		public string UidlResponse
		{
			get
			{
				return(result);
			}
		}

		public UidlCommand() : base(false , true)
		{
			result = null;
		}

		protected override void Execute()
		{
			result = Execute("UIDL" , "\r\n.\r\n");
			Successful = (result == null);
		}
	}
}
