/*
 * Exception type for SMTP errors, with no message or data of its own.
 */
using System;

namespace Mail.Smtp
{
	class SmtpException : System.Exception
	{
		internal SmtpException()
		{ }
	}
}
