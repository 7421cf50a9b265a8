/*
 * One numbered piece of a split header parameter: Order fixes its position, and IsEncoded selects
 * %-decoding.
 */
namespace DRADETEC.Reader.Header
{
	/// <summary>
	/// 分割されたヘッダーパラメータの一部分
	/// </summary>
	internal class ParameterPart
	{
		public readonly int Order;
		public readonly bool IsEncoded;
		public readonly string Value;

		public ParameterPart( int Num, bool Coded, string Value )
		{
			this.Order = Num;
			this.IsEncoded = Coded;
			this.Value = Value;
		}
	}
}
