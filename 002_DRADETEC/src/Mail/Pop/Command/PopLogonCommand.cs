/*
 * Implements four POP3 exchanges over the PopCommand base: a logon loop and a quit loop, where an
 * IPopLogon builds each line from the previous reply, and single RSET and NOOP lines. Each one
 * sets Successful to true when the reply is missing, when a NetworkException is raised, when the
 * logon ends without Logon set, or when RSET is not answered with +OK.
 */
namespace Mail.Pop.Command {
    internal class PopLogonCommand : PopCommand {
        public PopLogonCommand(DRADETEC.Net.IPopLogon Logon, string FristReceivedData) : base(false, true) {
            this.Logon = Logon;
            this.FristReceivedData = FristReceivedData;
        }
        private readonly string FristReceivedData;
        private readonly DRADETEC.Net.IPopLogon Logon;
        protected override void Execute() {
            // The loop starts with the reply passed to the constructor. After that, each reply
            // read by Execute goes back to Logon.Connection, which decides whether another line is
            // sent.
            string ReceiveData = FristReceivedData;
            while (true) {
                //サーバーの応答がNULLの場合
                if (ReceiveData == null) {
                    Successful = true;
                    return;
                }
                string SendData;
                //通信を再開する場合
                if (Logon.Connection(ReceiveData, out SendData)) {
                    //通信データ送信
                    try {
                        ReceiveData = Execute(SendData, "\r\n");
                    } catch (DRADETEC.Net.NetworkException) {
                        //通信処理中にエラー発生
                        Successful = true;
                        return;
                    }
                //通信を再開しない場合
                } else {
                    break;
                }
            }
            //ログオン状態でない場合
            if (!Logon.Logon) {
                Successful = true;
            }
        }
    }
    internal class PopQuitCommand : PopCommand {
        public PopQuitCommand(DRADETEC.Net.IPopLogon Logon, bool SkipResponseCheck) : base(SkipResponseCheck, false) {
            this.Logon = Logon;
        }
        private DRADETEC.Net.IPopLogon Logon;
        protected override void Execute() {
            // Exit is called first with null and then with each reply, and the loop repeats as
            // long as the last Exit call returned true.
            string LastReceiveData = null;
            bool NextLine;
            //終了要求通信
            do {
                NextLine = Logon.Exit(LastReceiveData, out string SendData);
                //通信データ送信
                try {
                    LastReceiveData = Execute(SendData, "\r\n");
                } catch (DRADETEC.Net.NetworkException) {
                    Successful = true;
                    break;
                }
                //応答データがNULLの場合は終了
                if (LastReceiveData != null) {
                    continue;
                } else {
                    Successful = true;
                    break;
                }
            } while (NextLine);
        }
    }
    internal class PopResetCommand : PopCommand {
        public PopResetCommand() : base(false, false) {
        }
        protected override void Execute() {
            string Response = Execute("RSET ", "\r\n");
            Successful = !Response.StartsWith("+OK");
        }
    }
    internal class PopNoopCommand : PopCommand {
        public PopNoopCommand() : base(true, false) {
        }
        protected override void Execute() {
            string Response = Execute("NOOP ", "\r\n");
            Successful = Response == null;
        }
    }
}
