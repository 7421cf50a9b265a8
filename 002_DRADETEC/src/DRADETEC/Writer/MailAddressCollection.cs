/*
 * Holds recipient addresses as strings and, while validation is on (the default), rejects any
 * string that does not match MailDefaults.MailAddressPattern in full by throwing
 * StringIsNotMailAddressException.
 */
using System;
using System.Collections;
using System.Text.RegularExpressions;
namespace DRADETEC.Writer {
    public class MailAddressCollection : CollectionBase {
        private bool MailAddressValidateBuf;

        public void Add(string Address) {
            //チェックするように指定されている場合は、文字列がアドレスの形式ではない時は例外をスロー
            if (MailAddressValidateBuf && !IsAddressPattern(Address)) {
                throw new StringIsNotMailAddressException("設定した文字列[" + Address + "]はメールアドレスとして認識できません。");
            }
            // 文字列を追加
            base.List.Add(Address);
        }
        /// <summary>
        /// Each address is checked just before it is added, so an invalid one throws after the
        /// earlier addresses in the array are already stored.
        /// </summary>
        public void AddRange(string[] AddressList) {
            foreach (string Address in AddressList) {
                //チェックするように指定されている場合は、文字列がアドレスの形式ではない時は例外をスロー
                if (MailAddressValidateBuf && !IsAddressPattern(Address)) {
                    throw new StringIsNotMailAddressException("設定した文字列[" + Address + "]はメールアドレスとして認識できません。");
                }
                // 文字列を追加
                base.List.Add(Address);
            }
        }
        public void Remove(string Address) {
            // Walking backwards lets RemoveAt run without skipping entries; every entry equal to
            // Address is removed, compared case-sensitively.
            for (int Index = base.List.Count - 1; 0 <= Index; Index += -1) {
                if (((string)base.List[Index]).Equals(Address)) {
                    base.List.RemoveAt(Index);
                }
            }
        }
        /// <summary>
        /// Set through MailWriter.MailAddressValidate; switching it on does not recheck addresses
        /// already stored.
        /// </summary>
        internal bool ValidateEnabled {
            get {
                return MailAddressValidateBuf;
            }
            set {
                MailAddressValidateBuf = value;
            }
        }
        public MailAddressCollection() {
            MailAddressValidateBuf = true;
        }
        public static bool IsAddressPattern(string Address) {
            return (AddressRegex.IsMatch(Address));
        }
        /// <summary>
        /// Anchored at both ends so the whole string must match; built once and shared by all
        /// instances.
        /// </summary>
        private static Regex AddressRegex = new Regex("^" + MailDefaults.MailAddressPattern + "$", RegexOptions.Compiled);
    }
    public class StringIsNotMailAddressException : Exception {
        /// <summary>Exceptionクラスのコンストラクタ</summary>
        /// <param name="String">メッセージ</param>
        internal StringIsNotMailAddressException(string String) : base(String) {
        }
    }
}
