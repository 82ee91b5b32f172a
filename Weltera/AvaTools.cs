/*
 * Finds boxes on the local network over UDP port 4905. One socket is bound to the first local
 * address on that port. SendPing broadcasts a ping from it, and StartListening arms an
 * asynchronous receive whose callback turns each non-ping datagram into ConnectionFoundEventArgs
 * and raises OnConnectionFound. The callback re-arms itself until StopListening clears the flag in
 * the shared StateObject.
 */
using System;
using System.Text;
using System.Net;
using System.Net.Sockets;

namespace Weltera
{
	#region class StateObject
	// State object for receiving data from remote device.
	class StateObject
	{
		public const int BufferSize = 1024;
		public Socket workSocket = null;
		/// <summary>
		/// Reused by every receive; only one receive is pending at a time because the next is
		/// started only after the current datagram is handled.
		/// </summary>
		public byte[] buffer = new byte[BufferSize];
		/// <summary>
		/// Cleared by StopListening. A receive already pending still completes once, but no new one
		/// is started after it.
		/// </summary>
		public bool Continue = true;
	}
	#endregion
	#region class ConnectionFoundEventArgs
	class ConnectionFoundEventArgs : EventArgs
	{
		private string mIPAddress;
		private string mNickname;
		private string mUsername;
		private string mPassword;
        private int mPort;

		internal ConnectionFoundEventArgs(string Connection)
		{
			try
			{
				string [] arrConnection = Connection.Split(";".ToCharArray());

				mNickname   = arrConnection[1];
				mIPAddress  = arrConnection[0];
				mUsername   = arrConnection[2];
				mPassword   = arrConnection[3];
				mPort       = int.Parse(arrConnection[4]);
			}
			catch (Exception ex)
			{
				// Nickname is not reset here, so it keeps any value assigned before the failure,
				// or null when the split gave fewer than two fields.
				mIPAddress     = "0.0.0.0";
				mUsername      = "-";
				mPassword      = "-";
				mPort          = 0;
                System.Console.WriteLine("ConnectionFoundEventArgs Parse Error: " + ex.Message);
			}
		}
		public string IPAddress{ get{ return mIPAddress; } }
		public string Username{ get{ return mUsername; } }
		public string Password{ get{ return mPassword; } }
		public int Port{ get{ return mPort; } }
		public string Nickname{get{return mNickname;}}
	}
	#endregion
	internal class AvaTools
	{
		// port used for scans
		private const int icPingPort = 4905;
		public delegate void ConnectionFoundEventHandler(object source, ConnectionFoundEventArgs e);
		public event ConnectionFoundEventHandler OnConnectionFound;

		private Socket avaSocket = null;
		private IPEndPoint localEndPoint = null;
		private EndPoint avaEndPoint = null;
		private IPEndPoint remoteIPEndPoint = null;
		private EndPoint remoteEndPoint = null;
		private StateObject socketState = null;

		public AvaTools()
		{
			// Create a UDP/IP socket for broadcasting.
			avaSocket = new Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp);
			IPHostEntry IPHost = System.Net.Dns.Resolve(System.Net.Dns.GetHostName());
			// Only the first resolved address is used, so on a multi-homed host the bind and
			// broadcast use that one interface.
			IPAddress myIPAddress = IPHost.AddressList[0];

			// instantiate endpoint for listening
			localEndPoint = new IPEndPoint(myIPAddress, icPingPort);
			remoteIPEndPoint = new IPEndPoint(IPAddress.Any, icPingPort);
			// Passed by ref to each receive, which overwrites it with the sender's endpoint;
			// OnDataReceived reads the sender's IP from it.
			remoteEndPoint = remoteIPEndPoint;
			
			// instantiate endpoint for sending
			avaEndPoint = new IPEndPoint(IPAddress.Broadcast, icPingPort);
			// Bind the listener on the broadcast socket. You MUST bind the udp code too for it to work
			avaSocket.Bind(localEndPoint);
			// Set broadcast option
			avaSocket.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.Broadcast, 1);
			// set state info for polling avaSocket
			socketState = new StateObject();
			socketState.workSocket = avaSocket;
		}
		~AvaTools() { avaSocket.Close(); }
		
		public void Dispose()
		{
			avaSocket.Close();
		}

		private void DoConnectionFound(string Connection)
		{
			if (OnConnectionFound != null && Connection != null && Connection.Length > 0)
			{
				ConnectionFoundEventArgs e = new ConnectionFoundEventArgs(Connection);
				OnConnectionFound(this, e);
			}
		}

		public void SendPing()
		{
			byte[] sendBytes = System.Text.Encoding.ASCII.GetBytes("ping\0");
			avaSocket.SendTo(sendBytes, avaEndPoint);
		}

		private void OnDataReceived(IAsyncResult ar)
		{
			try
			{
				int iBytesRec = avaSocket.EndReceiveFrom(ar, ref remoteEndPoint);
				string str = System.Text.Encoding.ASCII.GetString(socketState.buffer, 0, iBytesRec);
				// Skips the socket's own broadcast ping, which arrives because the socket listens
				// on the same port it broadcasts to.
				if (!str.Equals("ping\0"))
				{
					// append actual IP address
					str = (remoteEndPoint as IPEndPoint).Address + ";" + str;
					DoConnectionFound(str);
				}
				if (socketState.Continue)
				{
					StartListening();
				}
			}
			catch (Exception ex)
			{
				// StartListening is not called on this path, so a receive error ends listening.
				Console.WriteLine(ex.Message);
			}
		}


		public void StartListening()
		{
			avaSocket.BeginReceiveFrom(socketState.buffer, 
				                       0, 
									   StateObject.BufferSize, 
									   SocketFlags.None, 
									   ref remoteEndPoint,
									   new AsyncCallback(OnDataReceived), 
									   socketState);
		}

		public void StopListening()
		{
			socketState.Continue = false;
		}
	}
}
