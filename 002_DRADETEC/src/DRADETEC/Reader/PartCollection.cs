/*
 * Ordered list of the child MailReaders of a multipart message. TotalFileCount, AllFiles and
 * FirstTextPart each call the same property on every child, so nested multiparts are covered at
 * every depth.
 */
using System.Collections.Generic;
using System.Collections;

namespace DRADETEC.Reader
{
	public class PartCollection:CollectionBase
	{
		internal PartCollection(){}

		internal void AddPart(MailReader Mail)
		{
			this.List.Add(Mail);
		}

		public MailReader this[int index]
		{
			get
			{
				return (MailReader)List[index];
			}
		}

		internal int TotalFileCount
		{
			get
			{
				int count = 0;

				foreach(MailReader item in List)
				{
					count += item.FileCount;
				}

				return count;
			}
		}

		internal FileCollection AllFiles
		{
			get
			{
				FileCollection files = new FileCollection();

				foreach (MailReader item in List)
				{
					files.AddFiles(item.FileCollection);
				}

				return files;
			}
		}

		/// <summary>
		/// Returns the first text part in document order, searching each child's subtree before
		/// moving to the next child.
		/// </summary>
		internal MailReader FirstTextPart
		{
			get
			{
				foreach (MailReader item in List)
				{
					MailReader textPart = item.FirstTextPart;
					if (textPart != null)
						return textPart;
				}

				return null;
			}
		}
	}
}
