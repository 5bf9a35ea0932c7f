using System;
using System.Net;
using System.Net.Sockets;
using System.Collections;
using System.Text;
using System.IO;
using System.Data;
using System.Threading;

using SecuGen.SecuBSPSDK.Windows;

namespace NorveRia
{
	/// <summary>
	/// BioSocket provides a socket for the DraleVio system by accepting socket data and processing it.
	/// </summary>
	public class BioSocket
	{
			// This is the call back function, which will be invoked when a client is connected
			public AsyncCallback pfnWorkerCallBack ;
			private Socket m_mainSocket;
			private ArrayList m_workerSocketList = ArrayList.Synchronized( new ArrayList() );
			private int m_clientCount = 0;
			private Server BioServer = new Server();
			BridaTix.BridaTixHelper te = new BridaTix.BridaTixHelper();

			/// <summary>
			/// 
			/// </summary>
			public void Listen(int Port)
			{
				try
				{
					
					// Create the listening socket...
					m_mainSocket = new Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp );
					IPEndPoint ipLocal = new IPEndPoint ( IPAddress.Any, Port);
					// Bind to local IP Address...
					m_mainSocket.Bind( ipLocal );
					// Start listening...
					m_mainSocket.Listen( 4 );
					// Create the call back for any client connections...
					m_mainSocket.BeginAccept(new AsyncCallback ( OnClientConnect ), null);
				
				}
				catch(SocketException se)
				{
					te.WriteTextLogEntry("C:\\NorveRia.log", "BioSocket.cs", "N.A", se.ToString());
					throw se;
				}
		
			}

			/// <summary>
			/// 
			/// </summary>
			/// <param name="asyn"></param>
			public void OnClientConnect(IAsyncResult asyn)
			{
				try
				{
					// Here we complete/end the BeginAccept() asynchronous call
					// by calling EndAccept() - which returns the reference
					// to a new Socket object
					Socket workerSocket = m_mainSocket.EndAccept (asyn);
					
					// Now increment the client count for this client 
					// in a thread safe manner
					Interlocked.Increment ( ref m_clientCount);

					// Add the workerSocket reference to our ArrayList
					m_workerSocketList.Add( workerSocket );

					// Let the worker Socket do the further processing for the 
					// just connected client
					WaitForData(workerSocket, m_clientCount);
					// Since the main Socket is now free, it can go back and wait for
					// other clients who are attempting to connect
					m_mainSocket.BeginAccept( new AsyncCallback(OnClientConnect), null );
				}
				catch(ObjectDisposedException )
				{
					System.Diagnostics.Debugger.Log(0,"1","\n OnClientConnection: Socket has been closed\n");
					te.WriteTextLogEntry("C:\\NorveRia.log", "BioSocket.cs", "N.A", "\n OnClientConnection: Socket has been closed\n");
				}
				catch(SocketException se)
				{
					// A throw here would end the server; the failed client is logged and the next one awaited.
					te.WriteTextLogEntry("C:\\NorveRia.log", "BioSocket.cs", "N.A", se.ToString());
					m_mainSocket.BeginAccept( new AsyncCallback(OnClientConnect), null );
				}

			}
			/// <summary>
			/// 
			/// </summary>
			/// <param name="soc"></param>
			/// <param name="clientNumber"></param>
			public void WaitForData(System.Net.Sockets.Socket soc, int clientNumber)
			{
				try
				{
					if  ( pfnWorkerCallBack == null ) 
					{
						// Specify the call back function which is to be 
						// invoked when there is any write activity by the 
						// connected client
						pfnWorkerCallBack = new AsyncCallback (OnDataReceived);
					}
					SocketPacket theSocPkt = new SocketPacket (soc, clientNumber);
					soc.BeginReceive (theSocPkt.dataBuffer, 0, 
						theSocPkt.dataBuffer.Length,
						SocketFlags.None, 
						pfnWorkerCallBack, 
						theSocPkt);
				}
				catch
				{
					CloseSockets( clientNumber );
				}
			}
			
			/// <summary>
			/// 
			/// </summary>
			/// <param name="socketNumber"></param>
			private void CloseSockets( int socketNumber )
			{
				socketNumber -= 1;

				Socket workerSocket = (Socket)m_workerSocketList[socketNumber];
				
				if ( workerSocket!= null ) 
				{
					workerSocket.Close();
					workerSocket = null;
				}
			}
			
			/// <summary>
			/// 
			/// </summary>
			/// <param name="asyn"></param>
			public void OnDataReceived(IAsyncResult asyn)
			{
				SocketPacket theSockId = (SocketPacket)asyn.AsyncState ;
				try
				{
					int iRx = theSockId.m_currentSocket.EndReceive (asyn);
					string szData=null;
					for (int i=0; i<iRx; i++)
						szData += Convert.ToChar(theSockId.dataBuffer[i]);

					SendMsgToClient(ParseData(szData),theSockId.m_clientNumber);	
					WaitForData(theSockId.m_currentSocket, theSockId.m_clientNumber);
				}
				catch(ObjectDisposedException )
				{
					System.Diagnostics.Debugger.Log(0,"1","\nOnDataReceived: Socket has been closed\n");
					te.WriteTextLogEntry("C:\\NorveRia.log", "BioSocket.cs", "N.A", "\nOnDataReceived: Socket has been closed\n");
				}
				catch(SocketException se)
				{
					if (se.ErrorCode == (int)SocketError.ConnectionReset || se.SocketErrorCode == SocketError.Shutdown) // Connection reset by peer, or (under Mono) shut down by it
					{
						m_workerSocketList[theSockId.m_clientNumber - 1] = null;                         
					}
					else
					{
						// A throw here would end the server; this client's socket is closed instead.
						te.WriteTextLogEntry("C:\\NorveRia.log", "BioSocket.cs", "N.A", se.ToString());
						CloseSockets(theSockId.m_clientNumber);
					}
				}
			}
			
			/// <summary>
			/// 
			/// </summary>
			/// <param name="strData"></param>
			/// <returns></returns>
			private string ParseData(string strData)
			{
				
				try
				{
					//parse and spilt string
					string[] strBuffer = strData.Split(Convert.ToChar(254));
					RegAcc regAcc = new RegAcc();
					switch(strBuffer[0])
					{
						case "SetPort":
							regAcc.Write("SOFTWARE\\DraleVio\\", "Port" ,strBuffer[1]);
							return " ";
						case "SetLoginPath":
							regAcc.Write("SOFTWARE\\DraleVio\\", "LoginPath", strBuffer[1]);
							return " ";
						case "EnrollFIR":
							int _buff = Math.Abs( Convert.ToInt32(strBuffer[5]) );
							string strFIR = strBuffer[1];
							int FkNumeric = Convert.ToInt32(strBuffer[2]);
							string FkAlpha = strBuffer[3];
							Server.eRole Role = (Server.eRole)Convert.ToInt32(strBuffer[4]);
							bool blnEnable = Convert.ToBoolean(_buff);
							return BioServer.EnrollFIR(strFIR, FkNumeric, FkAlpha, Role, blnEnable).ToString();

						case "RemoveKeyAlpha":
							return BioServer.RemoveKeyAlpha(strBuffer[1]).ToString();

						case "RemoveKeyNumeric":
							return BioServer.RemoveKeyNumeric(Convert.ToInt32(strBuffer[1])).ToString();

						case "RemoveFIR":
							return BioServer.RemoveFIR(strBuffer[1]).ToString();
						
						case "IdentifyFIR":
							return BioServer.IdentifyFIR(strBuffer[1]).ToString();

						case "FIR":
							if(BioServer.pFIR != "")
								return BioServer.pFIR;
							else
							{
								return "DRALEVIO_NO_DATA";
							}

						case "FkAlpha":
							if(BioServer.pFIR != "")
								return BioServer.pFkAlpha;
							else
							{
								return "DRALEVIO_NO_DATA";
							}
						case "FkNumeric":
							return BioServer.pFkNumeric.ToString();
						case "ID":
							if(BioServer.pFIR != "")
								return BioServer.pID.ToString();
							else
							{
								return "DRALEVIO_NO_DATA";
							}
						case "Role":
							if(BioServer.pFIR != "")
								return ((int)BioServer.pRole).ToString();
							else
							{
								return "DRALEVIO_NO_DATA";
							}
						default: 
							return "DRALEVIO_NO_DATA";
					}

				}
				catch(Exception ex)
				{
					te.WriteTextLogEntry("C:\\NorveRia.log", "BioSocket.cs", "N.A", ex.ToString());
					return "DRALEVIO_NO_DATA";
				}

			}
			
			/// <summary>
			/// 
			/// </summary>
			/// <param name="msg"></param>
			/// <param name="clientNumber"></param>
			private void SendMsgToClient( string msg, int clientNumber )
			{
				byte[] byData = System.Text.Encoding.ASCII.GetBytes(msg);
				Socket workerSocket = (Socket)m_workerSocketList[clientNumber - 1 ]; 
				workerSocket.Send( byData );
			}

			/// <summary>
			/// 
			/// </summary>
			public class SocketPacket
			{
				public System.Net.Sockets.Socket m_currentSocket;
				public int m_clientNumber;
				// Buffer to store the data sent by the client
				public byte[] dataBuffer = new byte[2048];
				// Constructor which takes a Socket and a client number
				public SocketPacket( System.Net.Sockets.Socket socket, int clientNumber)
				{
					m_currentSocket = socket;
					m_clientNumber  = clientNumber;
				}
			}
	}
}
