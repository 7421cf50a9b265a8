namespace Mail.Smtp.Command
{
	internal enum ReplyCode
	{
		Ok                 = 250,
		StartMailInput     = 354,
		LocalError	       = 10001
	}
}
