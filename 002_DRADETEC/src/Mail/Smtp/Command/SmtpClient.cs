/*
 * Sends mail over SMTP. SmtpClient opens an SmtpConnection, runs EHLO, optionally STARTTLS
 * followed by a second EHLO, and then logon. For each mail it runs MailFromCommand, one
 * RecipientCommand per address and DataCommand, and sends a ResetCommand if any of them throws.
 * DataCommand checks for reply 354, sends the body dot-stuffed and ended with CRLF.CRLF, and
 * expects Ok. The connection's send and receive events and its certificate check are re-raised as
 * SmtpClient events, and the size taken from the final EHLO limits what SendMail accepts until
 * Close resets it to 0.
 */
using System.IO;
using DRADETEC.Writer.Header;
using DRADETEC.Writer;
using Mail.Smtp;
using Mail.Smtp.Command;
namespace Mail.Smtp.Command {
    internal class DataCommand : SmtpCommand {
        private Stream SendData;

        public DataCommand(Stream MailData) {
            SendData = MailData;
        }
        /// <summary>
        /// Each failure sets error and returns false instead of throwing. The three messages
        /// distinguish no response to DATA, a reply other than 354, and a failed body send.
        /// </summary>
        protected override bool Execute() {
            //「DATA」コマンドを送信
            if (!Send("DATA")) {
                error = new SmtpException2(session, string.Empty, "サーバーからのレスポンスがありませんでした。\r\n通信はタイムアウトしました。");
                return false;
            }
            //応答コードを取得
            ReplyCode Code = session.LastReplyCode;
            //取得した応答コードの値が354(本文の送信を許容)以外の時
            if (Code != ReplyCode.StartMailInput) {
                error = new SmtpException2(session, string.Empty, "ヘッダーデータの送信に失敗しました。");
                return false;
            }
            //本文データの送信を実行
            if (!Send(MessageCreate(SendData))) {
                error = new SmtpException2(session, string.Empty, "サーバーからのレスポンスがありませんでした。\r\n通信はタイムアウトしました。");
                return false;
            }
            // LastReplyCode is read again right after these two calls, and that code, not the 354
            // from DATA, is the one that must equal Ok.
            session.Reset();
            base.Send((string)null);
            //応答コードを取得
            Code = session.LastReplyCode;
            //取得した応答コードの値が250(メールの終わりを許容)以外の時
            if (Code != ReplyCode.Ok) {
                error = new SmtpException2(session, string.Empty, "本文の送信に失敗しました。");
                return false;
            }
            return true;
        }
        /// <summary>本文部データの送信に向けメッセージをバイト配列で作成する</summary>
        /// <returns>本文部データ送信用のメッセージ</returns>
        private byte[] MessageCreate(Stream Data) {
            BinaryReader Reader = new BinaryReader(Data);
            MemoryStream OutputStream = new MemoryStream();
            BinaryWriter Writer = new BinaryWriter(OutputStream);
            bool CRFlag = true;
            bool LFFlag = true;
            while (Data.Position != Data.Length) {
                byte B = Reader.ReadByte();
                switch (B) {
                    //CR
                    case 13:
                        CRFlag = true;
                        break;
                    //LF
                    case 10:
                        // A line start needs CR then LF. A bare LF after any other byte leaves
                        // LFFlag false, so a '.' after it is not doubled.
                        if (CRFlag) {
                            LFFlag = true;
                        }
                        break;
                    //.
                    case (byte)'.':
                        if (LFFlag) {
                            // The extra dot is written here, and the original byte is written
                            // again after the switch.
                            Writer.Write((byte)'.');
                            CRFlag = false;
                            LFFlag = false;
                        }
                        break;
                    default:
                        CRFlag = false;
                        LFFlag = false;
                        break;
                }
                Writer.Write(B);
            }
            //最後に改行＋終了文字＋改行を付加
            Writer.Write(new byte[] { 13, 10, (byte)'.', 13, 10 });
            Writer.Flush();
            return OutputStream.ToArray();
        }
    }
}
namespace DRADETEC.Net {
    /// <summary>SMTPサーバーに接続してデータを送受信するためのプロトコルを実装する</summary>
    public class SmtpClient {
        private MessageReceiveHandler MessageReceiveBuf;  
        private MessageSendHandler MessageSendBuf;  
        private CertificateValidationHandler CertificateValidationBuf;  
        private ISmtpLogon SmtpLogonBuf;  
        private string HostNameBuf;  
        private int PortBuf;  
        private int TimeOutIntervalBuf;  
        private MessageLog MessageLogBuf;  
        private SmtpConnection SmtpBase;  
        private readonly object DisconnectLocker;  
        /// <summary>
        /// Stays 0 until a successful Connect copies the size from the final EHLO, and returns to 0
        /// after Close. SendMail rejects any mail longer than this value.
        /// </summary>
        private int MaxMailSizeBuf;  
        private AuthenticationProtocols AuthenticationProtocolBuf;  
        private bool RequireSTARTTLSBuf;
        /// <summary>
        /// The accessors are Synchronized, which locks this SmtpClient instance around each += and
        /// -=, so handlers added from several threads are not lost.
        /// </summary>
        public event MessageReceiveHandler MessageReceive {
            /// <summary>メッセージ受信時に呼ばれるイベントを処理する為の対象メソッドを登録する</summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                MessageReceiveBuf += value;
            }
            /// <summary>メッセージ受信時に呼ばれるイベントを処理する為の対象メソッドの登録を解除する</summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                MessageReceiveBuf -= value;
            }
        }
        /// <summary>メッセージ受信時に呼ばれる要求イベント</summary>
        /// <param name="e">イベントデータを格納している<see cref="MessageArgs"/>オブジェクト</param>
        protected virtual void OnMessageReceive(MessageArgs e) {
            if (MessageReceiveBuf != null)
                MessageReceiveBuf(this, e);
        }

        public event MessageSendHandler MessageSend {
            /// <summary>メッセージ送信時に呼ばれるイベントを処理する為の対象メソッドを登録する</summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                MessageSendBuf += value;
            }
            /// <summary>メッセージ送信時に呼ばれるイベントを処理する為の対象メソッドの登録を解除する</summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                MessageSendBuf -= value;
            }
        }
        /// <summary>メッセージ送信時に呼ばれる要求イベント</summary>
        /// <param name="e">イベントデータを格納している<see cref="MessageArgs"/>オブジェクト</param>
        protected virtual void OnMessageSend(MessageArgs e) {
            if (MessageSendBuf != null)
                MessageSendBuf(this, e);
        }

        public event CertificateValidationHandler CertificateValidation {
            /// <summary>通信暗号化CertificateValidation処理を行う対象メソッドを登録する</summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                CertificateValidationBuf += value;
            }
            /// <summary>通信暗号化CertificateValidation処理を行う対象メソッドの登録を解除する</summary>
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                CertificateValidationBuf -= value;
            }
        }
        /// <summary>CertificateValidation時に呼ばれる要求イベント</summary>
        /// <param name="e">イベントデータを格納している<see cref="CertificateValidationArgs"/>オブジェクト</param>
        protected virtual void OnCertificateValidation(CertificateValidationArgs e) {
            if (CertificateValidationBuf != null)
                CertificateValidationBuf(this, e);
        }
        /// <summary>一度に送信できるメッセージサイズ値を返す</summary>
        public int MaxMailSize { get {
            return MaxMailSizeBuf;
        } }
        public string HostName { get {
            return HostNameBuf;
        } }
        public int TimeOutInterval {
            get {
                return TimeOutIntervalBuf;
            }
            set {
                // The new timeout is stored for the next Connect and is also applied at once to a
                // live connection.
                TimeOutIntervalBuf = value;
                if (SmtpBase != null) {
                    SmtpBase.Timeout = TimeOutIntervalBuf;
                }
            }
        }
        public AuthenticationProtocols AuthenticationProtocol {
            get {
                return AuthenticationProtocolBuf;
            }
            set {
                AuthenticationProtocolBuf = value;
            }
        }
        public bool IsEncrypted { get {
            // True only while a connection exists and reports itself secure, whether it used SSL
            // from the start or was upgraded after STARTTLS.
            if (SmtpBase != null && SmtpBase.IsSecure) {
                return true;
            }
            return false;
        } }
        public SmtpClient(System.Net.IPAddress Address, int Port) : this(Address, Port, null) {
        }
        public SmtpClient(string HostName, int Port) : this(HostName, Port, null) {
        }
        public SmtpClient(System.Net.IPAddress Address, int Port, ISmtpLogon SmtpLogon) : this(Address.ToString(), Port, SmtpLogon) {
        }
        /// <summary>
        /// A null SmtpLogon is replaced by NullLogon, so Connect can call Initialize and pass the
        /// logon to EhloCommand and LogonCommand without null checks.
        /// </summary>
        public SmtpClient(string HostName, int Port, ISmtpLogon SmtpLogon) {
            if (SmtpLogon != null) {
                SmtpLogonBuf = SmtpLogon;
            } else {
                SmtpLogonBuf = new NullLogon();
            }
            HostNameBuf = HostName;
            PortBuf = Port;
            TimeOutIntervalBuf = 20;
            AuthenticationProtocolBuf = AuthenticationProtocols.None;
            MessageLogBuf = new MessageLog();
            DisconnectLocker = new object();
            MaxMailSizeBuf = 0;
            RequireSTARTTLSBuf = false;
        }
        /// <summary>SMTPサーバーに接続し、EHLOとログオンを行う</summary>
        /// <returns>接続とログオンに成功した時はtrue、失敗した時は接続を閉じてfalse</returns>
        public bool Connect() {
            // Each call builds a new SmtpConnection and hooks its events. The SSL setting connects
            // encrypted from the start; every other setting connects plain and reads the greeting.
            SmtpBase = new SmtpConnection(HostNameBuf, PortBuf, TimeOutIntervalBuf, MessageLogBuf);
            SmtpBase.MessageSent += new MessageSendHandler(SmtpBase_MessageSend);
            SmtpBase.MessageReceived += new MessageReceiveHandler(SmtpBase_MessageReceive);
            try {
                System.Net.Security.RemoteCertificateValidationCallback Trust = new System.Net.Security.RemoteCertificateValidationCallback(TrustReceive);
                string Greeting = AuthenticationProtocolBuf == AuthenticationProtocols.SSL ? SmtpBase.ConnectSecure(Trust) : SmtpBase.Connect();
                SmtpLogonBuf.Initialize();
                EhloCommand Ehlo = new EhloCommand(SmtpLogonBuf, Greeting);
                SmtpBase.ExecuteCommand(Ehlo);
                //TLSはSTARTTLS必須、TryTLSはサーバーが対応している時のみSTARTTLSを行い、EHLOからやり直す
                RequireSTARTTLSBuf = AuthenticationProtocolBuf == AuthenticationProtocols.TLS || (AuthenticationProtocolBuf == AuthenticationProtocols.TryTLS && Ehlo.SupportsStartTls);
                if (RequireSTARTTLSBuf) {
                    // After STARTTLS and the upgrade, EHLO is repeated and replaces Ehlo, so logon
                    // and MaxSize use the encrypted session's answer. Example: TryTLS against a
                    // server without STARTTLS keeps the first Ehlo and stays plain.
                    SmtpBase.ExecuteCommand(new StartTlsCommand());
                    SmtpBase.UpgradeToSsl(Trust);
                    Ehlo = new EhloCommand(SmtpLogonBuf, Greeting);
                    SmtpBase.ExecuteCommand(Ehlo);
                }
                SmtpBase.ExecuteCommand(new LogonCommand(SmtpLogonBuf, Ehlo));
                // Set only after logon succeeds; a failure earlier leaves the size at 0.
                MaxMailSizeBuf = Ehlo.MaxSize;
                return true;
            } catch {
                //失敗時は接続を閉じる（QUITが通らなくても切断する）
                try {
                    Close();
                } catch {
                }
                // Any exception from connecting, EHLO, STARTTLS or logon becomes false, so callers
                // learn of the failure only through this return value and the send/receive events.
                return false;
            }
        }
        /// <summary>メールを送信する。失敗した時はRSETで取り消して例外をスローする</summary>
        /// <param name="Mail">送信するメール</param>
        public void SendMail(IMailWriter Mail) {
            //メールデータはここで一度に取り出す（呼び出し元は戻った直後に添付ファイルを削除する）
            MemoryStream Data = new MemoryStream();
            Mail.GetData().CopyTo(Data);
            Data.Position = 0;
            // Example: with MaxMailSizeBuf at 0, as before Connect or after Close, any non-empty
            // mail throws here before any command is sent.
            if (Data.Length > MaxMailSizeBuf) {
                throw new SmtpException2(ReplyCode.LocalError, "メールサイズがサーバーの上限(" + MaxMailSizeBuf + "バイト)を超えています。");
            }
            try {
                SmtpBase.ExecuteCommand(new MailFromCommand(Mail.FromAddress));
                foreach (string Address in Mail.ToAddressList) {
                    SmtpBase.ExecuteCommand(new RecipientCommand(Address));
                }
                SmtpBase.ExecuteCommand(new DataCommand(Data));
            } catch {
                // If ResetCommand also throws, its exception leaves SendMail instead of the
                // original one.
                SmtpBase.ExecuteCommand(new ResetCommand());
                throw;
            }
        }
        /// <summary>
        /// QUIT is tried first. The finally block disconnects and clears SmtpBase even if QUIT
        /// throws, and that exception still reaches the caller; Connect swallows it.
        /// </summary>
        public void Close() {
            //接続が非NULLならQUITコマンドを送信し、切断してNULLにする
            if (SmtpBase != null) {
                try {
                    QuitCommand Comm = new QuitCommand();
                    SmtpBase.ExecuteCommand(Comm);
                } finally {
                    SmtpBase.Disconnect();
                    SmtpBase = null;
                }
            }
            MaxMailSizeBuf = 0;
        }
        /// <summary>下位層のメッセージ送信イベントを引き継ぎSmtpClientから発生させる</summary>
        private void SmtpBase_MessageSend(object Source, MessageArgs e) {
            // Re-raises the connection's event from this client, so handlers see the SmtpClient as
            // the sender.
            OnMessageSend(e);
        }
        /// <summary>下位層のメッセージ受信イベントを引き継ぎSmtpClientから発生させる</summary>
        private void SmtpBase_MessageReceive(object Source, MessageArgs e) {
            OnMessageReceive(e);
        }
        /// <summary>下位層のEvaluateServerCertificate時のCertificateValidationイベントを引き継ぎSmtpClientから発生させる</summary>
        private bool TrustReceive(object Source, System.Security.Cryptography.X509Certificates.X509Certificate Certificate, System.Security.Cryptography.X509Certificates.X509Chain Chain, System.Net.Security.SslPolicyErrors SslPolicyErrors) {
            // Used for the TLS handshake, both for SSL at connect time and after STARTTLS. Without
            // policy errors the certificate is accepted; with errors it is refused unless a
            // CertificateValidation handler leaves Cancel false.
            if (SslPolicyErrors == System.Net.Security.SslPolicyErrors.None) {
                //証明書チェック成功時はクライアントに即応答
                return true;
            } else if (CertificateValidationBuf == null) {
                //CertificateValidationイベントの処理先が無い場合は証明書を受け入れない
                return false;
            } else {
                //証明書に何か問題が有った時はCertificateValidationイベントを発生させてクライアントに選択を任せる
                CertificateValidationArgs Args = new CertificateValidationArgs(Certificate, Chain, SslPolicyErrors);
                OnCertificateValidation(Args);
                return !Args.Cancel;
            }
        }
    } //SmtpClient
} //DRADETEC.Net
