/*
 * Holds one TCP connection to an SMTP server, optionally wrapped in SSL, and runs commands over
 * it. Connect and ConnectSecure open the socket, read the server greeting with a ReceiveCommand,
 * and return its reply. UpgradeToSsl wraps the raw network stream after STARTTLS. ExecuteCommand
 * hands the current stream and timeout to a command, and attaches logging handlers only while that
 * command runs, so each message it sends or receives goes to Log and to this connection's events.
 * A connection must be opened before any command is executed, since net is set only there.
 */
using System;
using System.IO;
using System.Net.Security;
using System.Net.Sockets;
using DRADETEC.Net;
using Mail.Smtp.Command;

namespace Mail.Smtp
{
	class SmtpConnection
	{
		const int BUFFER_SIZE = 10240;

		string server_domain;
		int server_port;
		/// <summary>
		/// Held in seconds and multiplied by 1000 for the socket, so 30 becomes 30000 ms.
		/// </summary>
		int server_timeout; //sec

		Stream net;
		TcpClient tcp_client = null;

		MessageLog Log;
		public SmtpConnection(string Server, int Port, int Timeout, MessageLog Log)
		{
			this.server_domain = Server; 
			this.server_port = Port;
			this.server_timeout = Timeout;
			this.Log = Log;
		}

		public int Timeout
		{
			set
			{
				server_timeout = value;
				// A running connection picks up the new value at once; otherwise it applies at the
				// next connect.
				if (tcp_client != null)
				{
					tcp_client.ReceiveTimeout = server_timeout * 1000;
					tcp_client.SendTimeout = server_timeout * 1000;
				}
			}
			get { return server_timeout; }
		}

		public bool IsSecure
		{
			get
			{
				if ((net != null) && (net is SslStream))
					return true;

				return false;
			}
		}

		public delegate void CommandHandler(SmtpCommand Command);
		internal event MessageReceiveHandler MessageReceived = null;

		private void OnReceive(MessageArgs e) { if (MessageReceived != null) MessageReceived(this, e); }

		internal event MessageSendHandler MessageSent = null;
		private void OnSend(MessageArgs e) { if (MessageSent != null) MessageSent(this, e); }

		public string Connect()
		{
			return Connection(false, null);
		}
		public string ConnectSecure(RemoteCertificateValidationCallback ServerCertValidation)
		{
			return Connection(true, ServerCertValidation);
		}

		private string Connection(bool SSLEnable, RemoteCertificateValidationCallback ServerCertValidation)
		{
			tcp_client = new TcpClient();
			tcp_client.Connect(server_domain, server_port);
			if (SSLEnable)
			{
				// With leaveInnerStreamOpen false, closing the SslStream also closes the network
				// stream.
				SslStream sslStream = new SslStream(tcp_client.GetStream(), false,
					ServerCertValidation, null);

				//サーバー認証 第1引数は CN(Common Name)を与える。
				sslStream.AuthenticateAsClient(server_domain);

				net = sslStream;
			}
			else
			{
				net = tcp_client.GetStream();
			}

			// The timeouts are set after the TLS handshake, so the handshake runs with TcpClient's
			// defaults.
			tcp_client.ReceiveTimeout = server_timeout * 1000;
			tcp_client.SendTimeout = server_timeout * 1000;

			ReceiveCommand command = new ReceiveCommand();
			ExecuteCommand(command);

			// When the greeting command reports Done, an exception is thrown instead of a reply
			// being returned.
			if (command.Done)
			{
				throw new Exception("接続に失敗しました");
			}

			return command.Reply;
		}

		public void Disconnect()
		{
			if (tcp_client != null)
			{
				// net is not cleared here, so IsSecure keeps its last value after Disconnect.
				tcp_client.Close();
				tcp_client = null;
			}
		}

		public void UpgradeToSsl(RemoteCertificateValidationCallback ServerCertValidation)
		{
			// Wraps the raw socket stream, so this needs an open connection that is not already
			// SSL.
			SslStream sslStream = new SslStream(tcp_client.GetStream(), false,
				ServerCertValidation, null);
			//サーバー認証 第 1 引数は CN(Common Name)を与える。
			sslStream.AuthenticateAsClient(server_domain);
			net = sslStream;
		}

		//Command
		public void ExecuteCommand(SmtpCommand Command)
		{
			// Handlers are attached only for this call and removed afterwards, so they do not pile
			// up on reused commands. Removing works with new delegates because delegates compare
			// equal by target and method.
			Command.MessageSend += new MessageSendHandler(Command_Send);
			Command.MessageReceive += new MessageReceiveHandler(Command_Receive);

			// The timeout is passed in seconds.
			Command.Execute(net, server_timeout);

			Command.MessageSend -= new MessageSendHandler(Command_Send);
			Command.MessageReceive -= new MessageReceiveHandler(Command_Receive);
		}
		void Command_Send(object sender, MessageArgs e)
		{
			Log.Enqueue(e);
			OnSend(e);
		}

		void Command_Receive(object sender, MessageArgs e)
		{
			Log.Enqueue(e);
			OnReceive(e);
		}
	}
}
