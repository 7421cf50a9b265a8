/*
 * SMTP reply codes 220, 250 and 354, plus LocalError, which lies outside the three-digit range.
 */
namespace Mail.Smtp.Command
{
	internal enum ReplyCode
	{
		ServiceReady       = 220,
		Ok                 = 250,
		StartMailInput     = 354,
		LocalError	       = 10001
	}
}
