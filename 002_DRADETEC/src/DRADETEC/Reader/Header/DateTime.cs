/*
 * Takes the message time from the Date header, or failing that from the text after the first ';'
 * in the first Received header. The text is cleaned of time-zone names, doubled spaces and a
 * trailing parenthesised comment, then parsed against a fixed list of formats. Error is set when
 * neither header exists or parsing fails. In that case Value stays at the default System.DateTime.
 */
using System;

namespace DRADETEC.Reader.Header
{
	public class DateTime
	{
		private System.DateTime Time;
		private bool error;

		public System.DateTime Value
		{
			get { return Time; }
		}

		public bool Error
		{
			get { return error; }
		}

		public DateTime(MailReader Reader)
		{
			error = false;
			Parse(Reader);
		}

		private void Parse(MailReader Parent)
		{
			string header = Parent.HeaderCollection["Date"];

			if(header != null)
			{
				Time = Parse(header);
				return;
			}

			// The lookup is case-insensitive, so "received" matches "Received".
			header = Parent.HeaderCollection["received"];

			if(header != null)
			{
				string header2 = Parent.HeaderCollection["received"];

				header2 = header2.Split('\t')[0]; //一つ目のReceivedの値をとる。
				// When there is no ';', IndexOf returns -1, and the +1 makes the whole string the
				// date text.
				Time = Parse(header2.Substring(header2.IndexOf(';') + 1));
				return;
			}

			error = true;
		}

		private System.DateTime Parse(string Data)
		{
			string source = Data;
			
			//不要なコメントの削除
			source = source.Replace("(JST)", "");
			// "(JST)" is removed before "JST" so its parentheses go with it and do not trigger the
			// '(' cut below.
			source = source.Replace("JST", "");
			// The zone name becomes a numeric offset that the zzz formats accept.
			source = source.Replace("EDT", "-0400"); //アメリカ夏時間

			//二重スペースの削除
			for (; source.IndexOf("  ") != -1; source = source.Replace("  ", " ")) ;

			source = source.Trim();

			//括弧書きコメントを削る
			if (source.IndexOf('(') != -1)
				source = source.Substring(0, source.IndexOf('(')).Trim();
			
			// Formats are tried in order, and "r" is the RFC1123 pattern. "Mon, 17 Dec 2007
			// 14:13:31 +0900 (JST)" becomes "Mon, 17 Dec 2007 14:13:31 +0900" and matches the
			// second format. With an offset and DateTimeStyles.None, the result is converted to
			// local time.
			string[] DateFormats = new string[]
				{
					"ddd, MMM d yyyy HH':'mm':'ss zzz",	// Mon, Dec 17 2007 14:13:31 +0900
					"ddd, d MMM yyyy H':'m':'s zzz",	// Mon, 17  Dec 2007 14:13:31 +0900
					"ddd, d MMM yyyy HH':'mm':'ss",		// Mon, 17 Dec 2007 14:13:31
					"d MMM yyyy HH':'mm':'ss zzz",		// 17 Dec 2007 14:13:31 +0900
					"ddd MMM d HH':'mm':'ss yyyy",		// Mon Dec 17 14:13:31 2007
					"yyyy'/'M'/'d HH':'mm",			// 2008/2/13 10:20
					"yyyy'/'M'/'d H':'mm",			// 2008/2/13 7:20
					"r"
						};

			System.DateTime result;

			try
			{
				result = System.DateTime.ParseExact(source, DateFormats,
					System.Globalization.DateTimeFormatInfo.InvariantInfo,
					System.Globalization.DateTimeStyles.None);
			}
			catch
			{
				error = true;
				// Time still holds its default value here, so a failed parse returns the default
				// System.DateTime.
				result = Time;
			}

			return result;
		}
	}
}
