namespace Mail.Transfer
{
	internal interface ITransferTarget
	{
		string Destination
		{
			get;
		}
	}
}
