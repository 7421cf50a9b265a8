/*
 * Sends the POP3 CAPA command and answers whether a given command can be used. Execute stores the
 * advertised capability lines in a list. IsCommandSupported treats the basic commands as always
 * available and checks the others against that list by prefix.
 */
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

		public CapabilitySupport IsCommandSupported(PopCommand command)
		{
			if(command is ListCommand || command is DeleteCommand || command is PopNoopCommand || command is PopQuitCommand || command is RetrieveCommand || command is PopResetCommand)
			{
				return(CapabilitySupport.Support);
			}

			// A null list, meaning CAPA has not run or Successful was true, yields None rather
			// than NoSupport.
			if(capabilities == null)
			{
				return(CapabilitySupport.None);
			}

			string commandName = null;
			if(command is CapabilityCommand)
			{
				commandName = "CAPA";
			}
			if(command is TopCommand)
			{
				commandName = "TOP";
			}
			if(command is UidlCommand)
			{
				commandName = "UIDL";
			}
			if(command is StlsCommand)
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
				// This loop skips the status line and the last two split entries. For example,
				// "+OK\nTOP\nUIDL\n.\n" splits into five entries and keeps TOP and UIDL.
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
