namespace DRADETEC.Reader
{
	internal class TextDecoder
	{
		public TextDecoder()
		{
		}
	}
}
