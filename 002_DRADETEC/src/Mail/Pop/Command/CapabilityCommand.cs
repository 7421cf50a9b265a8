namespace Mail.Pop.Command
{
	using System;
	using System.Collections.Generic;

	internal class CapabilityCommand : PopCommand
	{
		public enum CapabilitySupport
		{
			Support,
			NoSupport,
			None
		}

		private List<string> capabilities;

		public CapabilitySupport IsCommandSupported(PopCommand e)
		{
			if(e is ListCommand || e is DeleteCommand || e is PopNoopCommand || e is PopQuitCommand || e is RetrieveCommand || e is PopResetCommand)
			{
				return(CapabilitySupport.Support);
			}

			if(capabilities == null)
			{
				return(CapabilitySupport.None);
			}

			string commandName = null;
			if(e is CapabilityCommand)
			{
				commandName = "CAPA";
			}
			if(e is TopCommand)
			{
				commandName = "TOP";
			}
			if(e is UidlCommand)
			{
				commandName = "UIDL";
			}
			if(e is StlsCommand)
			{
				commandName = "STLS";
			}
			
			if(commandName == null)
			{
				return(CapabilitySupport.None);
			}

			foreach(string item in capabilities)
			{
				if(item.StartsWith(commandName))
				{
					return(CapabilitySupport.Support);
				}
			}
			return(CapabilitySupport.NoSupport);
		}

		public CapabilityCommand() : base(false , true)
		{
			capabilities = null;
		}

		protected override void Execute()
		{
			string result = Execute("CAPA" , "\r\n.\r\n");

			if(!Successful)
			{
				capabilities = new List<string>();
				string[] lines = result.Replace("\r\n" , "\n").Split('\n');
				for(int i=1; i<lines.Length-2 ; i++)
				{
					capabilities.Add(lines[i]);
				}
			}
			else
			{
				capabilities = null;
			}
		}
	}
}
