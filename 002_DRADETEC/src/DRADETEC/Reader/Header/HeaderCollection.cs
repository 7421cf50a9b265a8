/*
 * Stores a message's headers in order and finds them by name, case-insensitively, by comparing
 * each entry's LowerName. A header that appears again is merged into the first entry of that name
 * through AppendHeader instead of being listed twice.
 */
using System;
using System.Collections.Generic;
using System.Collections;

namespace DRADETEC.Reader.Header
{
	public class HeaderCollection : CollectionBase
	{
		static String EOL = MailDefaults.FoldingWhitespace;

		internal HeaderCollection()
		{ }

		internal void AddOrMerge(HeaderString data)
		{
			foreach (HeaderString value in this.List)
			{
				if (value.LowerName.Equals(data.LowerName))
				{
					value.AppendHeader(data);
					return;
				}
			}

			this.List.Add(data);
		}

		/// <summary>
		/// Returns the first entry whose lowercased name matches, or null.
		/// </summary>
		public HeaderString HeaderItem(string HeaderCode)
		{
			HeaderCode = HeaderCode.ToLower();

			foreach (HeaderString value in this.List)
			{
				if (value.LowerName.Equals(HeaderCode))
					return value;
			}

			return null;
		}

		/// <summary>
		/// Like HeaderItem, but returns the entry's Data string, or null when the header is absent.
		/// </summary>
		public string this[string HeaderCode]
		{
			get
			{
				HeaderCode = HeaderCode.ToLower();

				foreach (HeaderString value in this.List)
				{
					if (value.LowerName.Equals(HeaderCode))
						return value.Data;
				}

				return null;
			}
		}

	}
}
