/*
 * Reads one CRLF-terminated line into Response without sending a command. A NetworkException or a
 * null read sets Successful to true and leaves the earlier data in place.
 */
namespace Mail.Pop.Command
{
	using DRADETEC.Net;

	internal class ResponseLineCommand : PopCommand
	{
		private string readedData;

		public string Response
		{
			get
			{
				return(readedData);
			}
		}

		public ResponseLineCommand() : base(false , false)
		{}

		protected override void Execute()
		{
			try
			{
				readedData = Execute(null , "\r\n");
			}
			catch(NetworkException )
			{
				Successful = true;
				return;
			}
			Successful = (readedData == null);
		}
	}
}
