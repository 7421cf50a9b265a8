using System.IO;

namespace DRADETEC.Reader
{
	class BoundaryReader
	{
		const int BUFFER_SIZE = 10240;
		Stream source;
		byte[] last_split;

		public bool HasNextPart
		{
			get
			{
				if (last_split == null)
					return true;
				
				if (2 <= last_split.Length)
					if ((last_split[last_split.Length - 2] == '-') &&
						(last_split[last_split.Length - 1] == '-'))
						return false;

				return true;
			}
		}

		public BoundaryReader(Stream Data)
		{
			source = Data;
		}

		public MemoryStream ReadRemaining()
		{

			return ReadPart(new byte[0], true);
		}

		public MemoryStream ReadPart(byte[] SplitData)
		{
			MemoryStream content = ReadPart(SplitData,false);

			//文末の CRLFを削除
			byte[] peek2 = new byte[2];

			if (2 <= content.Length)
			{
				content.Position = content.Length - 2;
				content.Read(peek2,0,2);

				if((peek2[0] == (int)'\r') && (peek2[1] == (int)'\n'))
				{
					byte[] peek1 = new byte[content.Length - 2];
					content.Position = 0;
					content.Read(peek1,0,peek1.Length);
					content = new MemoryStream(peek1);
					content.Position = 0;
				}
			}

			return content;
		}

		private MemoryStream ReadPart(byte[] SplitData, bool ReadAll)
		{
			MemoryStream Data = new MemoryStream();
			byte[] buffer = new byte [BUFFER_SIZE];
			bool step = false;
			
			int b, d;

			while (step == false)
			{
				buffer = new byte[BUFFER_SIZE];

				b = 0;
				d = 0;

				int peek;

				while((peek = source.ReadByte()) != -1)
				{
					if (d == buffer.Length)
						System.Array.Resize(ref buffer, d * 2);
					buffer[d] = (byte)peek;
					d ++;
					b ++;

					//改行
					if(((int)peek == (int)'\n') && 
						(2 <= d) &&
						(buffer[d-2] == (int)'\r'))
					{
						b -= 2;
						break;
					}
				}

				if(peek == -1)
				{
					step = true;
				}

				//空白行検出
				if ((ReadAll) && (b != SplitData.Length))
				{
					Data.Write(buffer, 0, d);
				}
				else
				{
					if (b < SplitData.Length)
					{
						Data.Write(buffer, 0, d);
					}
					else
					{
						bool hit = true;

						for (int c = 0; c < SplitData.Length; c++)
						{
							if (buffer[c] != SplitData[c])
							{
								hit = false;
								break;
							}
						}

						//パターンを含まなかった
						if (hit == false)
						{
							Data.Write(buffer, 0, d);
						}
						else
						{
							Data.Position = 0;
							last_split = new byte[b];
							for(int lc=0;lc<b;lc++)
							{
								last_split[lc] = buffer[lc];
							}

							step = true;
						}
					}
				}
			}

			Data.Position = 0;

			return Data;
		}
	}
}
