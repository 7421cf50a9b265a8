/*
 * Splits a byte stream into parts at CRLF-terminated lines that begin with a given pattern, as in
 * MIME multipart bodies. Bytes are read one at a time and gathered line by line, and each line
 * that does not match is appended to the result. The matching line is consumed but not returned.
 * It is kept in last_split, so HasNextPart can tell a closing boundary, which ends in "--", from
 * an ordinary one. Successive ReadPart calls carry on from where the last one stopped in the
 * shared stream.
 */
using System.IO;

namespace DRADETEC.Reader
{
	class BoundaryReader
	{
		/// <summary>
		/// Starting size of the line buffer; it doubles whenever a line is longer.
		/// </summary>
		const int BUFFER_SIZE = 10240;
		Stream source;
		byte[] last_split;

		public bool HasNextPart
		{
			get
			{
				// Before any boundary has been found there is always a next part to read.
				if (last_split == null)
					return true;
				
				// A boundary of "--b" leaves more parts to read; "--b--" ends the multipart.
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

			// With an empty pattern, every empty line matches, so this reads up to and including
			// the first blank line, for example the header block of a message.
			return ReadPart(new byte[0], true);
		}

		public MemoryStream ReadPart(byte[] SplitData)
		{
			// The CRLF just before a boundary line belongs to the boundary, so it is removed from
			// the part.
			MemoryStream content = ReadPart(SplitData,false);

			//文末の CRLFを削除
			byte[] tail = new byte[2];

			if (2 <= content.Length)
			{
				content.Position = content.Length - 2;
				content.Read(tail,0,2);

				if((tail[0] == '\r') && (tail[1] == '\n'))
				{
					// The stream is copied without its last two bytes, because a MemoryStream
					// built this way cannot simply be shortened in place.
					byte[] trimmed = new byte[content.Length - 2];
					content.Position = 0;
					content.Read(trimmed,0,trimmed.Length);
					content = new MemoryStream(trimmed);
					content.Position = 0;
				}
			}

			return content;
		}

		private MemoryStream ReadPart(byte[] SplitData, bool ReadAll)
		{
			MemoryStream Data = new MemoryStream();
			byte[] buffer = new byte [BUFFER_SIZE];
			bool finished = false;
			
			int lineLength, length;

			while (finished == false)
			{
				// A fresh buffer for each line, so bytes left over from a longer earlier line are
				// never compared.
				buffer = new byte[BUFFER_SIZE];

				lineLength = 0;
				length = 0;

				int peek;

				while((peek = source.ReadByte()) != -1)
				{
					if (length == buffer.Length)
						System.Array.Resize(ref buffer, length * 2);
					buffer[length] = (byte)peek;
					length ++;
					lineLength ++;

					//改行
					if((peek == '\n') && 
						(2 <= length) &&
						(buffer[length-2] == '\r'))
					{
						// lineLength counts the bytes before the CRLF, so "--b\r\n" gives 3.
						lineLength -= 2;
						break;
					}
				}

				// At end of stream the last line, even without a CRLF, is still compared and
				// written before the loop stops.
				if(peek == -1)
				{
					finished = true;
				}

				//空白行検出
				if ((ReadAll) && (lineLength != SplitData.Length))
				{
					// In ReadAll mode, only lines whose length equals the pattern length are
					// checked; all other lines are kept.
					Data.Write(buffer, 0, length);
				}
				else
				{
					// A line shorter than the pattern cannot match.
					if (lineLength < SplitData.Length)
					{
						Data.Write(buffer, 0, length);
					}
					else
					{
						// Only the start of the line is compared, so "--b" also matches "--b--".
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
							Data.Write(buffer, 0, length);
						}
						else
						{
							Data.Position = 0;
							// The boundary line is saved without its CRLF for HasNextPart.
							last_split = new byte[lineLength];
							for(int lc=0;lc<lineLength;lc++)
							{
								last_split[lc] = buffer[lc];
							}

							finished = true;
						}
					}
				}
			}

			Data.Position = 0;

			return Data;
		}
	}
}
