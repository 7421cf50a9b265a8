/*
 * Represents one message on a POP server and fetches its header with TOP or its whole content with
 * RETR over the PopClient connection it was created with. Load attaches this object's progress and
 * completion handlers to the command before sending it. Progress callbacks update the loaded-size
 * counters and re-raise HeaderDataReceive or BodyDataReceive. Completion callbacks detach those
 * handlers, keep the command's Body in Header or Data, and raise HeaderLoaded or BodyLoaded, so
 * HeaderStream and DataStream stay null until the matching completion has run. APopLogon is a
 * separate two-step state machine that answers the server greeting with an APOP command and
 * reports whether logon succeeded.
 */
using System;
using System.IO;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Text;
using Mail.Pop.Command;
namespace DRADETEC.Net {
    public class MailData {
        private DataReceiveHandler HeaderDataReceiveBuf;  
        private DataReceiveHandler BodyDataReceiveBuf;  
        private EventHandler HeaderLoadedBuf;  
        private EventHandler BodyLoadedBuf;  
        /// <summary>
        /// Message number given to every TOP, RETR and DELE command built by this object.
        /// </summary>
        private int Num;  
        private string UniqueId;  
        /// <summary>
        /// Total size in bytes as given to the constructor; reported by Length and passed to each
        /// TOP and RETR command.
        /// </summary>
        private int Size;  
        /// <summary>
        /// Progress counters, taken from the commands' cumulative ReadLength or BodyLength values
        /// and starting at zero.
        /// </summary>
        private int HLoadedSize;  
        private int BLoadedSize;  
        /// <summary>
        /// Whole message bytes from the last completed RETR; null until then, and DataStream
        /// returns null while it is.
        /// </summary>
        private byte[] Data;  
        /// <summary>
        /// Header bytes from the last completed TOP; null until then, and HeaderStream returns null
        /// while it is.
        /// </summary>
        private byte[] Header;  
        private PopClient Pop;  
        private readonly object HBaseLocker;  
        /// <summary>
        /// Chooses how OnHeaderDataReceive and OnBodyDataReceive dispatch: true starts each handler
        /// separately and returns at once, false calls the multicast delegate synchronously.
        /// </summary>
        private bool EventFire;
        /// <summary>
        /// The Synchronized accessors lock on this instance, so concurrent add and remove calls
        /// cannot lose a registration.
        /// </summary>
        public event DataReceiveHandler HeaderDataReceive {
            /// <summary>ヘッダ部をデータ取得するイベントを処理する為の対象メソッドを登録する</summary>
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                HeaderDataReceiveBuf += value;
            }
            /// <summary>ヘッダ部をデータ取得するイベントを処理する為の対象メソッドの登録を解除する</summary>
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                HeaderDataReceiveBuf -= value;
            }
        }
        /// <summary>ヘッダ部をデータ取得するイベント</summary>
        /// <param name="e">イベントデータを格納している<see cref="DataReceiveArgs"/>オブジェクト</param>
        protected virtual void OnHeaderDataReceive(DataReceiveArgs e) {
            if (HeaderDataReceiveBuf != null) {
                // EventFire is set by the calling callback just before this; true starts each
                // handler with BeginInvoke without waiting, false runs all handlers on the current
                // thread in registration order.
                if (EventFire) {
                    //複数の登録があると BeginInvoke できないので、１つずつ非同期で呼び出す
                    foreach (DataReceiveHandler Handler in HeaderDataReceiveBuf.GetInvocationList()) Handler.BeginInvoke(this, e, null, null);
                } else {
                    HeaderDataReceiveBuf(this, e);
                }
            }
        }
        public event DataReceiveHandler BodyDataReceive {
            /// <summary>本文部をデータ取得するイベントを処理する為の対象メソッドを登録する</summary>
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                BodyDataReceiveBuf += value;
            }
            /// <summary>本文部をデータ取得するイベントを処理する為の対象メソッドの登録を解除する</summary>
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                BodyDataReceiveBuf -= value;
            }
        }
        /// <summary>本文部をデータ取得するイベント</summary>
        /// <param name="e">イベントデータを格納している<see cref="DataReceiveArgs"/>オブジェクト</param>
        protected virtual void OnBodyDataReceive(DataReceiveArgs e) {
            if (BodyDataReceiveBuf != null) {
                if (EventFire) {
                    foreach (DataReceiveHandler Handler in BodyDataReceiveBuf.GetInvocationList()) Handler.BeginInvoke(this, e, null, null);
                } else {
                    BodyDataReceiveBuf(this, e);
                }
            }
        }
        public event EventHandler HeaderLoaded {
            /// <summary>ヘッダ部の読み込みが完了した時に発生するイベントの対象メソッドを登録する</summary>
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                HeaderLoadedBuf += value;
            }
            /// <summary>ヘッダ部の読み込みが完了した時に発生するイベントの対象メソッドの登録を解除する</summary>
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                HeaderLoadedBuf -= value;
            }
        }
        /// <summary>ヘッダ部の読み込みが完了した時に発生するイベント</summary>
        /// <param name="e">イベントデータを格納している<see cref="DataLoadedArgs"/>オブジェクト</param>
        protected virtual void OnHeaderLoaded(DataLoadedArgs e) {
            // Completion handlers are always started asynchronously, one per registration, so this
            // returns before any of them run and they may run concurrently with each other.
            if (HeaderLoadedBuf != null) {
                foreach (EventHandler Handler in HeaderLoadedBuf.GetInvocationList()) Handler.BeginInvoke(this, e, null, null);
            }
        }
        public event EventHandler BodyLoaded {
            /// <summary>本文部の読み込みが完了した時に発生するイベントの対象メソッドを登録する</summary>
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                BodyLoadedBuf += value;
            }
            /// <summary>本文部の読み込みが完了した時に発生するイベントの対象メソッドの登録を解除する</summary>
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                BodyLoadedBuf -= value;
            }
        }
        /// <summary>本文部の読み込みが完了した時に発生するイベント</summary>
        /// <param name="e">イベントデータを格納しているオブジェクト</param>
        protected virtual void OnBodyLoaded(EventArgs e) {
            // Receives the DataLoadedArgs built in Command_BodyLoaded typed as EventArgs, so a
            // subscriber must cast to read the success flag.
            if (BodyLoadedBuf != null) {
                foreach (EventHandler Handler in BodyLoadedBuf.GetInvocationList()) Handler.BeginInvoke(this, e, null, null);
            }
        }
        /// <summary>メールデータに割り振られている識別できなId値を取得する</summary>
        public string UID { get {
            return UniqueId;
        } }
        /// <summary>メールデータ全体のサイズをByte値で取得する</summary>
        public int Length { get {
            return Size;
        } }
        /// <summary>ヘッダ部を取得済みのデータのサイズをByte値で取得する</summary>
        public int HeaderLoadedLength { get {
            return HLoadedSize;
        } }
        /// <summary>本文部を取得済みのデータのサイズをByte値で取得する</summary>
        public int BodyLoadedLength { get {
            return BLoadedSize;
        } }
        /// <summary>全データが格納された<see cref="Stream"/>オブジェクトを取得する。</summary>
        public Stream DataStream { get {
            // Each read wraps the stored array in a new MemoryStream at position 0, so separate
            // callers do not share a read position.
            return (Data != null ? new MemoryStream(Data) : null);
        } }
        /// <summary>ヘッダ部が格納された<see cref="Stream"/>オブジェクトを取得する</summary>
        public Stream HeaderStream { get {
            return (Header != null ? new MemoryStream(Header) : null);
        } }
        /// <summary>
        /// Starts in the not-yet-loaded state: both counters at zero, Header and Data null.
        /// </summary>
        internal MailData(int Num, string UID, int Length, PopClient Pop) {
            this.Num = Num;
            this.UniqueId = UID;
            Size = Length;
            HLoadedSize = 0;
            BLoadedSize = 0;
            this.Pop = Pop;
            HBaseLocker = new object();
        }
        /// <summary>サーバーから受信等の場合に発生するコマンド側のイベントから<see cref="OnHeaderDataReceive(DataReceiveArgs)"/>などのイベントを再発生させる為の処理。</summary>
        private void Command_DataReceive(PopCommand Sender) {
            // Casts the sender, so it may only be attached to multiline commands; it raises an
            // event only when BodyLength differs from the last stored count, and sets EventFire
            // false so subscribers run synchronously.
            PopMultilineCommand PopComm = (PopMultilineCommand)Sender;
            if (PopComm is TopCommand && PopComm.BodyLength != HLoadedSize) {
                HLoadedSize = PopComm.BodyLength;
                EventFire = false;
                OnHeaderDataReceive(new DataReceiveArgs(HLoadedSize));
            }
            if (PopComm is RetrieveCommand && PopComm.BodyLength != BLoadedSize) {
                BLoadedSize = PopComm.BodyLength;
                EventFire = false;
                OnBodyDataReceive(new DataReceiveArgs(BLoadedSize));
            }
        }
        /// <summary>TOPコマンドによる部分受信データごとにイベントを発生させる為の処理</summary>
        private void Command_HeaderDataReceive(object Sender, DataReceiveArgs e) {
            // Takes the cumulative count reported by the command instead of adding to it, then
            // dispatches to subscribers asynchronously.
            HLoadedSize = e.ReadLength;
            EventFire = true;
            OnHeaderDataReceive(new DataReceiveArgs(HLoadedSize));
        }
        /// <summary>RETRコマンドによる部分受信データごとにイベントを発生させる為の処理</summary>
        private void Command_BodyDataReceive(object Sender, DataReceiveArgs e) {
            BLoadedSize = e.ReadLength;
            EventFire = true;
            OnBodyDataReceive(new DataReceiveArgs(BLoadedSize));
        }
        /// <summary>TOPコマンド完了時に<see cref="OnHeaderLoaded(DataLoadedArgs)"/>を発生させる為の処理</summary>
        private void Command_HeaderLoaded(object Sender, EventArgs e) {
            TopCommand Comm = (TopCommand)Sender;
            // New delegates over the same method compare equal, so these -= calls remove exactly
            // the handlers Load attached and the command stops calling into this object.
            Comm.DataReceived -= new DataReceiveHandler(Command_HeaderDataReceive);
            Comm.ReceiveCompleted -= new EventHandler(Command_HeaderLoaded);
            // Header is stored before the event is raised so handlers reading HeaderStream see the
            // data; it is replaced on every TOP completion, whether or not IsSuccessful is true.
            Header = Comm.Body;
            OnHeaderLoaded(new DataLoadedArgs(Comm.IsSuccessful));
        }
        /// <summary>RETRコマンド完了時に<see cref="OnBodyLoaded(EventArgs)"/>を発生させる為の処理</summary>
        private void Command_BodyLoaded(object Sender, EventArgs e) {
            RetrieveCommand Comm = (RetrieveCommand)Sender;
            Comm.DataReceived -= new DataReceiveHandler(Command_BodyDataReceive);
            Comm.ReceiveCompleted -= new EventHandler(Command_BodyLoaded);
            // As with the header, Data is set before BodyLoaded is raised so handlers can read
            // DataStream.
            Data = Comm.Body;
            OnBodyLoaded(new DataLoadedArgs(Comm.IsSuccessful));
        }
        /// <summary>メールデータ全体の取得が完了していた場合は処理を取り消す</summary>
        private void SmtpClient_MessageReceive(object Sender, PopCommand.PopCancelArgs e) {
            if (Data != null) {
                e.Cancel = true;
            }
        }
        /// <summary>メールデータ全体の取得が完了していた場合は処理を取り消す</summary>
        private void SmtpClient_MessageSend(object Sender, PopCommand.PopCancelArgs e) {
            if (Data != null) {
                e.Cancel = true;
            }
        }
        /// <summary>メールデータ全体の取得が完了していた場合は処理を取り消す</summary>
        private void SmtpClient_SendProgress(object Sender, PopCommand.PopCancelArgs e) {
            if (Data != null) {
                e.Cancel = true;
            }
        }
        /// <summary>メールデータ全体の取得が完了していた場合は処理を取り消す</summary>
        private void SmtpClient_ReceiveProgress(object Sender, PopCommand.PopCancelArgs e) {
            if (Data != null) {
                e.Cancel = true;
            }
        }
        /// <summary>メールデータを削除する。</summary>
        /// <returns>削除に成功した場合は<b>True</b>。失敗した場合は<b>False</b></returns>
        public bool Delete() {
            // Returns false without sending anything when the client is not connected.
            if (!Pop.Connected) {
                return false;
            }
            // DeleteAnsync differs only in passing true as the second argument.
            DeleteCommand Comm = new DeleteCommand(Num, false);
            Pop.Connection.SendMessage(Comm);
            if (!Comm.IsSuccessful) {
                return true;
            } else {
                return false;
            }
        }
        /// <summary>ヘッダ部をTOPコマンドで取得する。完了すると<see cref="HeaderStream"/>に入り、<see cref="HeaderLoaded"/>が発生する。</summary>
        /// <returns>取得に成功した場合は<b>True</b>。失敗した場合は<b>False</b></returns>
        public bool LoadHeader() {
            // Sends the message number with the full size; LoadHeaderAnsync differs only in the
            // final true argument.
            return Load(new TopCommand(Num, Size, false));
        }
        /// <summary>ヘッダ部を非同期で取得する。</summary>
        /// <returns>取得を受け付けたかどうか。接続していない場合は<b>False</b></returns>
        public bool LoadHeaderAnsync() {
            return Load(new TopCommand(Num, Size, true));
        }
        /// <summary>メールデータ全体をRETRコマンドで取得する。完了すると<see cref="DataStream"/>に入り、<see cref="BodyLoaded"/>が発生する。</summary>
        /// <returns>取得に成功した場合は<b>True</b>。失敗した場合は<b>False</b></returns>
        public bool LoadBody() {
            // Sends the message number with the full size; LoadBodyAnsync differs only in the
            // final true argument.
            return Load(new RetrieveCommand(Num, Size, false));
        }
        /// <summary>メールデータ全体を非同期で取得する。</summary>
        /// <returns>取得を受け付けたかどうか。接続していない場合は<b>False</b></returns>
        public bool LoadBodyAnsync() {
            return Load(new RetrieveCommand(Num, Size, true));
        }
        /// <summary>TOP/RETRコマンドに受信イベントをつないで送信する</summary>
        private bool Load(PopMultilineCommand Comm) {
            // When not connected, nothing is attached or sent, so no events follow this call.
            if (!Pop.Connected) {
                return false;
            }
            // Any command that is not a TopCommand is treated as RETR, so which handlers run and
            // whether Header or Data is filled depends on the subclass passed in.
            if (Comm is TopCommand) {
                Comm.DataReceived += new DataReceiveHandler(Command_HeaderDataReceive);
                Comm.ReceiveCompleted += new EventHandler(Command_HeaderLoaded);
            } else {
                Comm.DataReceived += new DataReceiveHandler(Command_BodyDataReceive);
                Comm.ReceiveCompleted += new EventHandler(Command_BodyLoaded);
            }
            // Handlers are attached before sending so progress reported while SendMessage runs is
            // not missed.
            Pop.Connection.SendMessage(Comm);
            return Comm.IsPriority || !Comm.IsSuccessful;
        }
        /// <summary>メールデータを非同期で削除する。</summary>
        /// <returns>削除を受け付けたかどうか。接続していない場合は<b>False</b>。非同期通信で削除するので削除が失敗した場合はこの値は戻らないので注意する。</returns>
        public bool DeleteAnsync() {
            if (!Pop.Connected) {
                return false;
            }
            DeleteCommand Comm = new DeleteCommand(Num, true);
            Pop.Connection.SendMessage(Comm);
            return true;
        }
    }
    /// <summary>APOP認証でPOPサーバーにログオンする</summary>
    public class APopLogon : IPopLogon {
        private string UserIDBuf;
        private string PasswordBuf;
        /// <summary>
        /// Logon progress: StepBuf 0 waits for the greeting, 1 waits for the reply to APOP;
        /// LogonBuf turns true only after that reply is positive.
        /// </summary>
        private int StepBuf;
        private bool LogonBuf;
        public APopLogon(string UserID, string Password) {
            UserIDBuf = UserID;
            PasswordBuf = Password;
            StepBuf = 0;
            LogonBuf = false;
        }
        /// <summary>
        /// Returns true only together with a command in SendData; every false return ends the
        /// exchange, and Logon then tells whether it succeeded.
        /// </summary>
        bool IPopLogon.Connection(string ReceiveData, out string SendData) {
            //肯定応答ではない場合は通信を終了する
            if (!ReceiveData.ToUpper().StartsWith("+OK")) {
                SendData = null;
                return false;
            }
            switch (StepBuf) {
                case 0:
                    //挨拶文からタイムスタンプを取り出す
                    int StartIndex = ReceiveData.LastIndexOf('<');
                    int EndIndex = ReceiveData.LastIndexOf('>');
                    // A greeting without brackets offers no timestamp, so logon fails and the
                    // state returns to the first step.
                    if (StartIndex == -1 || EndIndex == -1) {
                        SendData = null;
                        StepBuf = 0;
                        LogonBuf = false;
                        return false;
                    }
                    string TimeStamp = ReceiveData.Substring(StartIndex, EndIndex - StartIndex + 1);
                    //タイムスタンプとパスワードからダイジェストを作成する
                    MD5CryptoServiceProvider Md5 = new MD5CryptoServiceProvider();
                    // ASCII encoding turns any non-ASCII password character into '?' before
                    // hashing.
                    byte[] Hash = Md5.ComputeHash(Encoding.ASCII.GetBytes(TimeStamp + PasswordBuf));
                    // BitConverter yields upper-case byte pairs joined by dashes; lowering and
                    // removing the dashes gives the 32 hex digits sent after the user ID.
                    string Digest = BitConverter.ToString(Hash).ToLower().Replace("-", "");
                    SendData = "APOP " + UserIDBuf + " " + Digest;
                    StepBuf = 1;
                    LogonBuf = false;
                    return true;
                // A positive reply to APOP completes logon: nothing more is sent, and the step
                // resets so the object can be used again.
                case 1:
                    //認証完了
                    SendData = null;
                    StepBuf = 0;
                    LogonBuf = true;
                    return false;
                default:
                    SendData = null;
                    return false;
            }
        }
        bool IPopLogon.Exit(string ReceiveData, out string SendData) {
            // Always answers with QUIT and returns false, whatever the server sent.
            SendData = "QUIT";
            return false;
        }
        void IPopLogon.Initialize() {
            // Resets to the first step so a new connection starts again from the greeting.
            LogonBuf = false;
            StepBuf = 0;
        }
        bool IPopLogon.Logon { get {
            return LogonBuf;
        } }
    }
} //DRADETEC.Net
