/*
 * Sends LIST and reads up to the dot terminator into ListResponse. Successful is set to true
 * exactly when no text came back.
 */
namespace Mail.Pop.Command
{
	internal class ListCommand : PopCommand
	{
		private string result;

		public string ListResponse
		{
			get
			{
				return(result);
			}
		}

		public ListCommand() : base(false , true)
		{
			result = null;
		}

		protected override void Execute()
		{
			result = Execute("LIST" , "\r\n.\r\n");
			Successful = (result == null);
		}
	}
}
