/*
 * Combines any number of IPart objects into one multipart/mixed body. Its own Content-Type header
 * carries a random boundary chosen at construction. GetBodyStream writes a preamble line, then for
 * each part a boundary line, that part's headers, a blank line and its body, and ends with the
 * closing boundary. Being an IPart itself, it can serve as MailWriter.MainPart or be added to
 * another MultiPart.
 */
using System;
using System.Collections;
using System.IO;
using System.Text;
namespace DRADETEC.Writer {
    public class MultiPart : CollectionBase, IPart {
        private string Boundary;  
        private DRADETEC.Writer.Header.HeaderCollection InnerHeader;
        public DRADETEC.Writer.Header.HeaderCollection Headers { get {
            return InnerHeader;
        } }
        public MultiPart() {
            Boundary = GetBoundary();
            InnerHeader = new DRADETEC.Writer.Header.HeaderCollection();
            // The boundary parameter goes on a folded continuation line after the media type.
            InnerHeader.Add("Content-Type", "multipart/mixed;" + MailDefaults.FoldingWhitespace + "boundary=\"" + Boundary + "\"");
        }
        public MultiPart(params IPart[] parts) : this() {
            foreach (IPart part in parts) {
                base.List.Add(part);
            }
        }
        public void AddPart(IPart part) {
            base.List.Add(part);
        }
        public void Remove(IPart part) {
            base.List.Remove(part);
        }
        public IPart this[int index] { get {
            try {
                return (IPart)base.List[index];
            } catch (Exception ex) {
                throw ex;
            }
        } }
        public Stream GetBodyStream() {
            MemoryStream DataBuffer = new MemoryStream();
            StreamWriter Writer = new StreamWriter(DataBuffer, Encoding.GetEncoding(MailWriter.DefaultCharset));
            Writer.NewLine = MailDefaults.NewLine;
            //本文開始行を追加
            Writer.WriteLine("This is a multi-part message in MIME format.");
            // Flushing before every CopyStream keeps writer text and bytes copied straight into
            // DataBuffer in the order they were produced.
            Writer.Flush();
            //コレクションを順次処理
            foreach (IPart Part in base.List) {
                //パート区切りの境界行を追加
                Writer.WriteLine("--" + Boundary);
                //パートのヘッダ部を追加
                foreach (DRADETEC.Writer.Header.HeaderString Header in Part.Headers) {
                    Writer.WriteLine(Header.HeaderLine);
                }
                //ヘッダ部の最終行を追加
                Writer.WriteLine(string.Empty);
                Writer.Flush();
                //本文部を追加
                CopyStream(Part.GetBodyStream(), DataBuffer);
                // Ends each part's body with a line break so the next boundary line starts on a
                // line of its own.
                Writer.WriteLine(string.Empty);
                Writer.Flush();
            }
            //最終境界行を追加
            Writer.WriteLine("--" + Boundary + "--");
            Writer.Flush();
            // Rewound so a caller's CopyStream, which reads Length bytes from the current
            // position, gets the whole body.
            DataBuffer.Position = 0;
            return DataBuffer;
        }
        /// <summary>指定したデータストリームから、指定したデータストリームにデータを移し替える<para>移し替え後にはストリームのポジションは＝ストリームの長さとなる</para></summary>
        /// <param name="Source">コピー元のデータストリーム</param>
        /// <param name="Destination">コピー先のデータストリーム</param>
        private void CopyStream(Stream Source, Stream Destination) {
            BinaryReader Reader = new BinaryReader(Source);
            BinaryWriter Writer = new BinaryWriter(Destination);
            Writer.Write(Reader.ReadBytes((int)Source.Length));
            Writer.Flush();
        }
        /// <summary>パートとパートを区切る境界文字列生成する</summary>
        /// <returns>多分ユニークな文字列</returns>
        private string GetBoundary() {
            //乱数を初期化（続けて作っても同じ値にならないように、毎回ちがう種を使う）
            Random Rand = new Random(Guid.NewGuid().GetHashCode());
            byte[] Code = new byte[10];
            //配列にランダム値を格納
            Rand.NextBytes(Code);
            // The 10 random bytes give 20 lower-case hex digits after the fixed prefix.
            return "----=_NextPart_" + BitConverter.ToString(Code).ToLower().Replace("-", "");
        }
    }
} //DRADETEC.Writer
