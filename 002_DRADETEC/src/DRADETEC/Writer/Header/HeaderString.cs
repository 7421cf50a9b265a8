/*
 * Holds one mail header field and produces its transmitted form. The value is stripped of line
 * breaks, split at existing folding points, and each segment is turned by HeaderEncode into pieces
 * that mix plain text with base64 encoded-words; these are joined into a folded multi-line value.
 * HeaderEncode splits on spaces, merges neighbouring words of the same kind through
 * ExString.NextJoin, cuts runs that need encoding with ExString.CutString so every encoded-word
 * fits its length budget, then packs the pieces into lines of at most MaxLength characters where
 * it can. MailDefaults.JisEncoding is the default encoding, and the charset label in each
 * encoded-word comes from MailDefaults.JisEncodingName for that encoding.
 */
using System;
using System.Text;
using Mail.Transfer;
using System.Collections;
namespace DRADETEC.Writer.Header {
    public class HeaderString {
        private string NameBuf;  
        private string LowerNameBuf;  
        private string DataBuf;  
        private string EncodeDataBuf;
        /// <summary>
        /// Computed once on first use and cached; the name is not changed after construction.
        /// </summary>
        internal string LowerName { get {
            if (LowerNameBuf == null) {
                LowerNameBuf = NameBuf.ToLower();
            }
            return LowerNameBuf;
        } }
        public string Name { get {
            return NameBuf;
        } }
        public string Data { get {
            return DataBuf;
        } }
        public string EncodeData { get {
            return EncodeDataBuf;
        } }
        /// <summary>
        /// Name, colon and space, then the folded encoded value; MailWriter and MultiPart write it
        /// with WriteLine, which adds the final line break.
        /// </summary>
        internal string HeaderLine { get {
            return NameBuf + ": " + EncodeDataBuf;
        } }
        public HeaderString(string Name, string Data) {
            NameBuf = Name;
            SetData(Data);
        }
        /// <summary>
        /// Can be called again to replace the value; DataBuf and EncodeDataBuf are both rebuilt.
        /// </summary>
        internal void SetData(string Data) {
            //ヘッダが改行を含んでしても改行せずに連結する
            DataBuf = Data.Replace("\r", string.Empty).Replace("\n", string.Empty);
            ArrayList AryList = new ArrayList();
            //１行がRFCの行長制限８０文字を超過すると改行しないと送信できないため
            //もし行長を超過していたら自動で改行をいれ、２行に分ける
            //この時、他方が半角で他方が全角などの混在している場合は、指定サイズ以下の範囲で分割する
            //新しい改行位置はタブで表現する
            string FStr = DataBuf.Replace(MailDefaults.FoldingWhitespace, "\t");
            foreach (string Part in FStr.Split('\t')) {
                if (0 != Part.Length) {
                    // Example: for the name "Subject" (7 characters) each segment gets MaxLength
                    // 72 - 7 - 3 = 62.
                    AryList.AddRange(HeaderEncode(Part, 72 - NameBuf.Length - 3));
                }
            }
            //改行文字付きでヘッダ要素を連結する
            EncodeDataBuf = String.Join(MailDefaults.NewLine + MailDefaults.FoldingWhitespace, (String[])AryList.ToArray(typeof(string)));
        }
        /// <summary>文字列をBASE-64符号化する</summary>   
        ///<param name="Text">符号化する文字列</param> 
        ///<returns>符号化された文字列</returns> 
        internal static string EncodeWord(string Text, Encoding enc) {
            //非０の文字数の場合
            if (0 < Text.Length) {
                //BASE64符号化して=?で挟んだ文字列
                return "=?" + (enc == MailDefaults.JisEncoding ? MailDefaults.JisEncodingName : enc.WebName) + "?B?" + base64Encoder.ByteString2CTE(enc.GetBytes(Text)) + "?=";
            } else {
                // An empty input yields an empty string instead of an encoded-word with no
                // content.
                return string.Empty;
            }
        }
        /// <summary>
        /// One encoder instance is shared by every EncodeWord call.
        /// </summary>
        internal static ITransferTarget base64Encoder = new Base64Encoding();
        /// <summary>ヘッダ文字列を指定サイズ以下に区切りで末尾文字列を付け足すかたちで分割する</summary>
        /// <param name="Source">分割対象文字列</param>
        /// <param name="MaxLength">指定サイズ</param>
        /// <param name="EncodeCharset">使用する文字コード</param>
        /// <returns>分割結果のArray</returns>
        /// <exception cref="System.ArgumentException">第２引数enc or 第３引数EncodeがNULL時に発生</exception>
        public static string[] HeaderEncode(string Source, int MaxLength, string EncodeCharset) {
            Encoding enc = Encoding.GetEncoding(EncodeCharset);
            return HeaderEncode(Source, MaxLength, enc);
        }
        /// <summary>
        /// Uses MailDefaults.JisEncoding when no charset is given.
        /// </summary>
        public static string[] HeaderEncode(string Source, int MaxLength) {
            return HeaderEncode(Source, MaxLength, MailDefaults.JisEncoding);
        }
        /// <summary>ヘッダ文字列を指定サイズ以下に区切りで末尾文字列を付け足すかたちで分割する(内部関数)</summary>
        /// <param name="Source">分割対象文字列</param>
        /// <param name="MaxLength">指定サイズ</param>
        /// <param name="Encoding">使用する<see cref="Encoding"/></param>
        /// <returns>分割結果のArray</returns>
        internal static string[] HeaderEncode(string Source, int MaxLength, Encoding Encoding) {
            //文字列がnullか長さ0の場合は空配列を返す
            if (Source == null || Source.Length == 0) {
                return new string[0];
            }
            //ArrayListで配列を確保
            ArrayList Aryli = new ArrayList();
            // Splitting on single spaces means two adjacent spaces yield an empty word, which
            // NextJoin merges into its neighbour.
            string[] SplitStrs = Source.Split(' ');
            foreach (string SplitStr in SplitStrs) {
                Aryli.Add(new ExString(SplitStr, Encoding));
            }
            //String型の配列の作成
            string[] Result;
            //文字コード判定された文字列の配列をループ
            ArrayList JoinedAry = new ArrayList();
            // Each step may move the current word's text into the next word; only words left
            // non-empty are kept, and the last word is added after the loop because it has no
            // successor. Example: "abc def" followed by a word needing encoding gives the plain
            // run "abc def" and the encoded word, since the two plain words merge and the
            // differing kinds stay apart.
            for (int Cnt = 0; Cnt < Aryli.Count - 1; Cnt++) {
                ExString Current = (ExString)Aryli[Cnt];
                Current.NextJoin((ExString)Aryli[Cnt + 1]);
                if (Current.Source.Length != 0) {
                    JoinedAry.Add(Current);
                }
            }
            JoinedAry.Add(Aryli[Aryli.Count - 1]);
            ArrayList CutAryli = new ArrayList();
            // Two characters are held back from each line for encoded pieces; FirstMaxLength is
            // the room left after the previous run's last piece, so the first cut of the next run
            // can finish that line.
            int JISMaxLength = MaxLength - 2;
            int FirstMaxLength = JISMaxLength;
            foreach (ExString ES in JoinedAry) {
                ExString[] ESArr = ES.CutString(JISMaxLength, FirstMaxLength);
                CutAryli.AddRange(ESArr);
                FirstMaxLength = JISMaxLength - ESArr[ESArr.Length - 1].Data.Length;
            }
            //最終処理結果を格納するためのArrayList生成
            ArrayList OutputArylit = new ArrayList();
            string OutputWork = string.Empty;
            ExString PreParts = null;
            //文字コード付与結果文字列配列をループして
            foreach (ExString Parts in CutAryli) {
                // A part starts a new line only when it would push the current line past MaxLength
                // and the line already holds something, so a single part longer than MaxLength
                // still goes out on a line of its own.
                if ((MaxLength < (OutputWork.Length + Parts.Data.Length)) && 0 != OutputWork.Length) {
                    OutputArylit.Add(OutputWork);
                    // Between parts of the same kind the joining space is dropped at a line break;
                    // when the kind changes, the space is kept by putting it at the start of the
                    // part's text and building a new ExString, which recomputes JISWord.
                    if (PreParts == null || PreParts.JISWord == Parts.JISWord) {
                        OutputWork = Parts.Data;
                    } else {
                        OutputWork = new ExString(" " + Parts.Source, Encoding).Data;
                    }
                } else {
                    if (0 != OutputWork.Length) {
                        // Parts on the same line are separated by one space.
                        OutputWork += " ";
                    }
                    OutputWork += Parts.Data;
                }
                PreParts = Parts;
            }
            if (0 != OutputWork.Length) {
                OutputArylit.Add(OutputWork);
            }
            Result = (String[])OutputArylit.ToArray(typeof(string));
            return Result;
        }
        /// <summary>
        /// One space-delimited run of header text plus whether it needs encoding; JISWord is set
        /// from the text on construction but can be overwritten by NextJoin and CutString.
        /// </summary>
        private class ExString {
            private string SourceBuf;  
            public bool JISWord;
            private string DataBuf;  
            private Encoding Encoding;
            public string Source { get {
                return SourceBuf;
            } }
            public string Data { get {
                // Cached on first read, so JISWord must be final before Data is read; HeaderEncode
                // reads Data only after joining and cutting.
                if (DataBuf == null) {
                    if (JISWord) {
                        DataBuf = EncodeWord(SourceBuf, Encoding);
                    } else {
                        DataBuf = SourceBuf;
                    }
                }
                return DataBuf;
            } }
            public ExString(string Text, Encoding Encoding) {
                SourceBuf = Text;
                this.Encoding = Encoding;
                // True when MailDefaults.JisEncoding does not produce exactly one byte per
                // character for this text.
                JISWord = (MailDefaults.JisEncoding.GetByteCount(SourceBuf) != SourceBuf.Length);
            }
            public void NextJoin(ExString next) {
                // An empty next word (from two spaces in a row) takes this word's text plus the
                // lost space, and this word's kind.
                if (next.Source.Length == 0) {
                    next.SourceBuf = SourceBuf + ' ';
                    next.JISWord = JISWord;
                    SourceBuf = string.Empty;
                } else if (JISWord && next.JISWord) {
                    next.SourceBuf = SourceBuf + ' ' + next.SourceBuf;
                    SourceBuf = string.Empty;
                } else if (!JISWord && !next.JISWord) {
                    next.SourceBuf = SourceBuf + ' ' + next.SourceBuf;
                    SourceBuf = string.Empty;
                }
            }
            public ExString[] CutString(int MaxByte, int StartLength) {
                int WorkLength;
                ArrayList CutedAry;
                string Piece;
                char AddedChar;
                ExString CutPart;
                ExString LastPart;
                //文字列がJISではない場合はそのまま返す
                if (!JISWord) {
                    ExString[] Array = new ExString[1];
                    Array[0] = this;
                    return Array;
                }
                //比較文字列WorkLengthに文字設定値StartLengthを代入、Wordsに文字ごとに分解したSourceを代入
                WorkLength = StartLength;
                CutedAry = new ArrayList();
                Piece = string.Empty;
                //指定文字コードでバイト配列化した結果の配列をループ
                foreach (char work in SourceBuf) {
                    AddedChar = work;
                    //文字列を指定文字コードでバイト配列化して長さを測り、比較文字列より長い場合
                    if ((WorkLength < EncodeWord(Piece + AddedChar, Encoding).Length)) {
                        //指定文字コードで比較文字列未満となるように文字を切り出す
                        CutPart = new ExString(Piece, Encoding);
                        // Every piece cut from an encoded run stays encoded, even one made only of
                        // characters that would not need it.
                        CutPart.JISWord = JISWord;
                        // Piece is empty only when the first budget, StartLength, cannot hold even
                        // one character; nothing is emitted then, and the full MaxByte budget
                        // applies from here on.
                        if (Piece.Length != 0) {
                            CutedAry.Add(CutPart);
                        }
                        Piece = string.Empty;
                        //比較文字列のサイズを変動
                        WorkLength = MaxByte;
                    }
                    Piece = Piece + AddedChar;
                }
                //文字列長が０以外の時
                if (0 != Piece.Length) {
                    LastPart = new ExString(Piece, Encoding);
                    LastPart.JISWord = JISWord;
                    CutedAry.Add(LastPart);
                }
                return (ExString[])CutedAry.ToArray(typeof(ExString));
            }
        }
    } //HeaderString
} //DRADETEC.Writer.Header
