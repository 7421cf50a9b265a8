/*
 * Sends the logon's greeting command to the server and parses the reply transcript for SIZE and
 * STARTTLS. Execute must run before MaxSize or SupportsStartTls hold parsed values. A null
 * greeting marks the command done and fails.
 */
namespace Mail.Smtp.Command
{
	using System.Text.RegularExpressions;
	using DRADETEC.Net;

	internal class EhloCommand : SmtpCommand
	{
		private int maxSize;
		private bool tls;
		private string greeting;
		private ISmtpLogon logon;
		public int MaxSize
		{
			get
			{
				return(maxSize);
			}
		}

		public bool SupportsStartTls
		{
			get
			{
				return(tls);
			}
		}

		public string Response
		{
			get
			{
				return(session.Transcript);
			}
		}

		public EhloCommand(ISmtpLogon Logon , string Greeting)
		{
			logon = Logon;
			greeting = Greeting;
		}

		protected override bool Execute()
		{
			if(!LogonToServer(greeting))
			{
				isDone = true;
				return(false);
			}
			
			SetMaxSize(session.Transcript);

			return(true);
		}

		private bool LogonToServer(string greeting)
		{
			if(greeting == null)
			{
				isDone = true;
				return(false);
			}
			string send = logon.Greeting(greeting);
			
			// A null command from the logon counts as success without anything being sent.
			return(send == null || Send(send));
		}

		private void SetMaxSize(string s)
		{
			// A missing SIZE keyword means no limit, so MaxSize becomes int.MaxValue; "250-SIZE
			// 10240000" gives 10240000. Both patterns are case-sensitive and need "250 " or "250-"
			// before the keyword.
			Match m = sizeRegex.Match(s);
			if(!m.Success)
			{
				maxSize = int.MaxValue;
			}
			else
			{
				maxSize = int.Parse(m.Groups["SIZE"].Value);
			}
			m= tlsRegex.Match(s);
			tls = m.Success;
		}

		private static Regex sizeRegex = new Regex("250( |\\-)SIZE *(?<SIZE>[\\d]+)" , RegexOptions.Compiled);
		private static Regex tlsRegex	= new Regex("250( |\\-)STARTTLS" , RegexOptions.Compiled);

	
	}
}
