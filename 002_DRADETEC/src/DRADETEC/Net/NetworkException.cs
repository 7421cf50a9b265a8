/*
 * Parameterless exception that PopCommand throws when its stream fails or closes.
 */
using System;

namespace DRADETEC.Net
{
	internal class NetworkException:System.Exception
	{
		internal NetworkException():base()
		{

		}
	}
}
