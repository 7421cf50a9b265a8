/*
 * Builds a complete message from a header collection, seeded with From, To, Message-ID, Date and
 * MIME-Version, and one main body part. GetData writes those headers, then the part's own headers,
 * a blank line and the part's body into a fresh MemoryStream rewound to the start. Message-ID and
 * Date are generated once in the constructor, so every GetData call on the same writer repeats
 * them.
 */
using System;
using System.Text;
using System.IO;
using DRADETEC.Writer.Header;
namespace DRADETEC.Writer {
    public class MailWriter : IMailWriter {
        private string FromAddressBuf;  
        private MailAddressCollection ToAddressListBuf;  
        private HeaderCollection HeadersBuf;  
        private IPart MainPartBuf;  
        private bool MailAddressValidateBuf;
        public bool MailAddressValidate {
            /// <summary>送信元アドレスと<see cref="MailAddressCollection"/>をメールアドレス（ドメイン形式チェックのみ）の形式に限定するかどうかをBool値で取得・設定する。</summary>
            get {
                return MailAddressValidateBuf;
            }
            // Also switches validation on the address collection so both checks stay in step;
            // addresses already set are not rechecked.
            set {
                MailAddressValidateBuf = value;
                ToAddressListBuf.ValidateEnabled = value;
            }
        }
        public string FromAddress {
            /// <summary>送信元アドレスを取得・設定する。</summary>
            /// <exception cref="StringIsNotMailAddressException">設定された文字列がメールアドレスの形式ではない時に発生</exception>
            get {
                return FromAddressBuf;
            }
            set {
                if (MailAddressValidateBuf && !MailAddressCollection.IsAddressPattern(value)) {
                    throw new StringIsNotMailAddressException("設定した文字列[" + value + "]はメールアドレスとして認識できません。");
                }
                FromAddressBuf = value;
            }
        }
        public MailAddressCollection ToAddressList { get {
            return ToAddressListBuf;
        } }
        public HeaderCollection Headers { get {
            return HeadersBuf;
        } }
        /// <summary>本文部分（メイン）のボディパートを取得・設定する</summary>
        public IPart MainPart {
            get {
                return MainPartBuf;
            }
            set {
                // A null value is replaced by a new TextPart, so GetData always has a part to
                // write.
                if (value == null) {
                    MainPartBuf = new TextPart();
                } else {
                    MainPartBuf = value;
                }
            }
        }
        public MailWriter() {
            ToAddressListBuf = new MailAddressCollection();
            HeadersBuf = new HeaderCollection();
            //ヘッダ要素を追加
            HeadersBuf.Add("From", string.Empty);
            HeadersBuf.Add("To", string.Empty);
            HeadersBuf.Add("Message-ID", MessageIdCreate());
            HeadersBuf.Add("Date", DateCreate());
            HeadersBuf.Add("MIME-Version", "1.0");
            MainPartBuf = new TextPart();
            MailAddressValidateBuf = true;
        }
        /// <summary>設定された各項目値からメールヘッダとメール本文をデータストリームに格納して返す</summary>
        /// <returns>素のメールデータ</returns>
        public Stream GetData() {
            //出力結果格納用<see cref="Stream"/>オブジェクトを生成
            MemoryStream DataBuffer = new MemoryStream();
            StreamWriter Writer = new StreamWriter(DataBuffer, Encoding.GetEncoding(DefaultCharset));
            Writer.NewLine = MailDefaults.NewLine;
            //メールヘッダ部分
            HeaderCollection AssumeHeader = new HeaderCollection();
            foreach (HeaderString HS in HeadersBuf) {
                AssumeHeader.Add(HS);
            }
            foreach (HeaderString HS in MainPartBuf.Headers) {
                AssumeHeader.Add(HS);
            }
            foreach (HeaderString HStr in AssumeHeader) {
                Writer.WriteLine(HStr.HeaderLine);
            }
            //ヘッダ部の最終行を追加
            Writer.WriteLine(string.Empty);
            // Flush pushes the buffered header text into DataBuffer before body bytes are written
            // to it directly; without it the body would land before the headers.
            Writer.Flush();
            //メールボディ部分
            CopyStream(MainPartBuf.GetBodyStream(), DataBuffer);
            //ストリームの先頭に戻して返却
            DataBuffer.Position = 0;
            return DataBuffer;
        }
        /// <summary>設定された各項目値からメールヘッダとメール本文をでバイト配列にして返す</summary>
        /// <returns>素のメールデータ</returns>
        public byte[] ToArray() {
            // Relies on GetData returning a MemoryStream.
            return ((MemoryStream)GetData()).ToArray();
        }
        /// <summary>指定したデータストリームから、指定したデータストリームにデータを移し替える<para>移し替え後にはストリームのポジションは＝ストリームの長さとなる</para></summary>
        /// <param name="Source">コピー元のデータストリーム</param>
        /// <param name="Destination">コピー先のデータストリーム</param>
        private void CopyStream(Stream Source, Stream Destination) {
            BinaryReader Reader = new BinaryReader(Source);
            BinaryWriter Writer = new BinaryWriter(Destination);
            // Reads Source.Length bytes from the current position, so the source must be seekable
            // and positioned at its start.
            Writer.Write(Reader.ReadBytes((int)Source.Length));
            Writer.Flush();
        }
        /// <summary>メール本文内のMessage-IDを生成して、返す</summary>
        /// <returns>生成したID</returns>
        private string MessageIdCreate() {
            //ランダムバイト値で簡易IDを生成（続けて作っても同じ値にならないように、毎回ちがう種を使う）
            Random Rand = new Random(Guid.NewGuid().GetHashCode());
            byte[] Code = new byte[10];
            // The 10 random bytes become 20 lower-case hex digits after the 14-digit timestamp and
            // underscore.
            Rand.NextBytes(Code);
            //年月日時分秒＋ランダムID＋＠＋コンピュータ名で一意性を確保する
            //ただし＠以後メールアドレスとして表現できるようするため「-」は削ること
            string Id = DateTime.Now.ToString("yyyyMMddHHmmss") + "_" + BitConverter.ToString(Code).ToLower().Replace("-", "");
            Id += "@" + System.Environment.MachineName.Replace("-", string.Empty);
            //<年月日時分秒_ランダム値@コンピュータ名>
            return "<" + Id + ">";
        }
        /// <summary>メール本文内のDateを生成して、返す</summary>
        /// <returns>生成したDate値</returns>
        private string DateCreate() {
            // 公開日付時刻情報を取得
            DateTime now = DateTime.Now;
            // The "r" pattern writes local time followed by the literal text GMT; replacing that
            // with the "zzz" offset minus its colon, for example -05:00 becoming -0500, makes the
            // stamp show the real offset.
            string Date = now.ToString("r");
            //GMTを実際の時差(+0900など)にする
            Date = Date.Replace("GMT", now.ToString("zzz").Replace(":", ""));
            return Date;
        }
        /// <summary>
        /// Charset for the text written through StreamWriter here and in MultiPart.GetBodyStream.
        /// </summary>
        internal static string DefaultCharset = "iso-2022-jp";
    }
} //DRADETEC.Writer
