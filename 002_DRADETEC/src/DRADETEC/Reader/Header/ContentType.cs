/*
 * Reads the Content-Type, Content-Transfer-Encoding and Content-Disposition headers of a
 * MailReader into the fields of this class. Each parser returns early and leaves the defaults when
 * its header is missing or does not match its regex. Parameters are found with ELEMENT_SPLITTER,
 * which recognises a name, an optional "*n" section number, an optional trailing "*" for an
 * encoded value, and a quoted or unquoted value. Each match becomes a ParameterPart in a
 * HeaderLineList. For charset, boundary, name, filename and the partial values, the field takes
 * whatever HeaderLineList.Add returns when given the name and the current value. The three parsers
 * write separate fields, so their order does not change the result.
 */
using System;
using System.Text;
using System.Text.RegularExpressions;

namespace DRADETEC.Reader.Header
{
	/// <summary>ContnetTypeヘッダーの要素を示します。</summary>
	public class ContentType
	{
		/// <summary>このメールヘッダーに含まれる MIMETYPE を表します。</summary>
		public enum MIMETypes
		{
			Text,
			Application,
			Image,
			Audio,
			Video,
			Model,
			Message,
			Multipart,
			Unsupporting
		}

		/// <summary>
		/// For "text/plain; charset=us-ascii", Type is "text", SubType is "plain" and Data is "
		/// charset=us-ascii".
		/// </summary>
		const string REGEX_HEADER_CONTENT = "(?<Type>[^/]+)/(?<SubType>[^;]+)(;(?<Data>.*))?";
		/// <summary>
		/// For "attachment; filename=a.txt", ATTACHMENT is "attachment" and PRAMETER is
		/// "filename=a.txt".
		/// </summary>
		const string REGEX_HEADER_DISPOSITION = " *(?<ATTACHMENT>[^;]*) *(; *(?<PRAMETER>.*) *)?";
		/// <summary>
		/// Every element must end in ";". For " filename*0*=abc;" this gives Name "filename",
		/// NUMBER "0", LUNG "*" and SubData "abc". A quoted value may contain backslash-escaped
		/// quotes.
		/// </summary>
		const string REGEX_ELEMENTPARSE = " *(?<Name>[^*=]+)(\\*(?<NUMBER>[\\d]+))?(?<LUNG>\\*)?=(((?<SubData>[^\";]*))|(\"(?<SubData>([^\"]|([^\\\\](\\\\\\\\)*\\\\\"))*)\"));";

		static Regex HEADER_TYPER = new Regex(REGEX_HEADER_CONTENT, RegexOptions.Compiled);
		static Regex DISPOSITION_TYPER = new Regex(REGEX_HEADER_DISPOSITION, RegexOptions.Compiled);
		static Regex ELEMENT_SPLITTER = new Regex(REGEX_ELEMENTPARSE, RegexOptions.Compiled);

		/// <summary>
		/// With no usable Content-Type this stays at the enum default, Text, because Text is the
		/// first member.
		/// </summary>
		private MIMETypes types;
		private string subtype = "";
		/// <summary>
		/// Used when the Content-Type has no charset parameter.
		/// </summary>
		private string charset = MailDefaults.JisEncodingName;
		private string boundary;
		private string name;
		/// <summary>
		/// Kept when there is no Content-Transfer-Encoding header.
		/// </summary>
		private string encoding = "7bit";
		private string attachment;
		private string filename;
		private int part_number;
		private int part_total;
		private string part_id;

		/// <summary>コンテントタイプ</summary>
		public MIMETypes Types
		{
			get { return types; }
		}

		/// <summary>コンテントサブタイプ</summary>
		public string SubType
		{
			get { return subtype; }
		}

		/// <summary>キャラセット</summary>
		public string Charset
		{
			get { return charset; }
		}

		/// <summary>パートを区切る言葉</summary>
		public string Boundary
		{
			get { return boundary; }
		}

		/// <summary>添付ファイル名</summary>
		public string Name
		{
			get { return name; }
		}

		/// <summary>転送コード方式</summary>
		public string Encoding
		{
			get { return encoding; }
		}

		internal string DispositionType
		{
			get { return attachment; }
		}

		/// <summary>ファイル名</summary>
		public string FileName
		{
			get
			{
				// The disposition filename comes first, then the Content-Type name, then a fixed
				// Japanese placeholder.
				if (filename == null)
				{
					if (name == null)
					{
						return "添付ファイル";
					}
					else
						return name;
				}
				else
					return filename;
			}
		}

		/// <summary>パートの番号</summary>
		public int PartialNumber
		{
			get { return part_number; }
		}

		/// <summary>全体のパート数</summary>
		public int PartialTotal
		{
			get { return part_total; }
		}

		/// <summary>パートのID</summary>
		public string PartialID
		{
			get { return part_id; }
		}

		internal ContentType(MailReader Mail)
		{
			ParseContentType(Mail);
			ParseEncoding(Mail);
			ParseContentDisposition(Mail);
		}

		private void ParseContentType(MailReader Mail)
		{
			HeaderString header = Mail.HeaderCollection.HeaderItem("Content-Type");
			
			if(header == null) return;

			Match m = HEADER_TYPER.Match(header.SourceData);

			if(!m.Success) return;

			string type = m.Groups["Type"].Value;

			// Lowercasing makes the match case-insensitive. Unlisted types such as "x-foo" become
			// Unsupporting.
			switch(type.ToLower())
			{
				case "text":
					types = MIMETypes.Text;
					break;

				case "application":
					types = MIMETypes.Application;
					break;

				case "image":
					types = MIMETypes.Image;
					break;

				case "audio":
					types = MIMETypes.Audio;
					break;

				case "video":
					types = MIMETypes.Video;
					break;

				case "model":
					types = MIMETypes.Model;
					break;

				case "message":
					types = MIMETypes.Message;
					break;

				case "multipart":
					types = MIMETypes.Multipart;
					break;

				default:
					types = MIMETypes.Unsupporting;
					break;
			}

			subtype = m.Groups["SubType"].Value;

			string data = m.Groups["Data"].Value;

			// The ";" is appended so the last parameter, which normally has no trailing semicolon,
			// still meets the regex's terminator.
			m = ELEMENT_SPLITTER.Match(data + ";");

			HeaderLineList parameters = new HeaderLineList();

			while(m.Success)
			{
				int index = 0;

				// Without a section number the index is 0, so "name=" and "name*0=" both fill
				// index 0.
				if(m.Groups["NUMBER"].Value.Length != 0)
				{
					index = Int32.Parse(m.Groups["NUMBER"].Value);
				}

				// True for names ending in "*" before "=", such as "filename*=".
				bool is_encoded = m.Groups["LUNG"].Value.Equals("*");

				ParameterPart part = new ParameterPart(index, is_encoded, m.Groups["SubData"].Value);

				parameters.Add(m.Groups["Name"].Value,part);

				m = m.NextMatch();
			}

			charset = parameters.Add("charset", charset);
			boundary = parameters.Add("boundary", boundary);
			name = parameters.Add("name", name);

			//パートタイプなら
			if (subtype.ToLower().Equals("partial"))
			{
				// Int32.Parse throws if a present number or total is not an integer. Only an
				// absent one falls back to "0".
				part_number = Int32.Parse(parameters.Add("number", "0"));
				part_total = Int32.Parse(parameters.Add("total", "0"));
				part_id = parameters.Add("id", part_id);
			}
		}

		private void ParseEncoding(MailReader Mail)
		{
			string content =
				Mail.HeaderCollection["Content-Transfer-Encoding"];

			if (content == null) return;

			// The value is stored exactly as written; MailReader lowercases it when choosing a
			// decoder.
			encoding = content;
		}

		private void ParseContentDisposition(MailReader Mail)
		{
			HeaderString header = 
				Mail.HeaderCollection.HeaderItem("Content-Disposition");
			
			if(header == null)
			{
				return;
			}

			Match d = DISPOSITION_TYPER.Match(header.SourceData);

			if(!d.Success) return;

			attachment = d.Groups["ATTACHMENT"].Value;

			// Appending ";" again lets the last disposition parameter match.
			d = ELEMENT_SPLITTER.Match(d.Groups["PRAMETER"].Value + ";");

			HeaderLineList parameters = new HeaderLineList();

			while(d.Success)
			{
				int index = 0;

				if(d.Groups["NUMBER"].Value.Length != 0)
				{
					index = Int32.Parse(d.Groups["NUMBER"].Value);
				}

				bool is_encoded = d.Groups["LUNG"].Value.Equals("*");

				ParameterPart part = new ParameterPart(index, is_encoded, d.Groups["SubData"].Value);

				parameters.Add(d.Groups["Name"].Value,part);

				d = d.NextMatch();
			}

			// Only filename is taken from the disposition parameters.
			filename = parameters.Add("filename", filename);
		}
	}
}
