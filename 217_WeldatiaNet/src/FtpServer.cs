using System;
using System.Collections;
using System.Net;
using System.Net.Sockets;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Security;
using System.Security.Permissions;
using System.Threading;
namespace Weldatia.Net
{
    	/// <summary>Represents an FTP server.</summary>
    	public class FtpServer : IDisposable, IComponent
    	{
    	   #region "New/Destructors"

    		/// <summary>Initializes a new instance of this class.</summary>
    		public FtpServer(): base()
    		{
    		}

    		/// <summary>Creates a new instance of this class specifying the local EndPoint to listen on.</summary>
    		public FtpServer(IPEndPoint EndPoint): this()
    		{
    			// Replaces the default endpoint; the LocalEndPoint property can still change it
    			// before Start.
    			m_localendpoint = EndPoint;
    		}

    		/// <summary>Dispose for the component object.</summary>
    		~FtpServer()
    		{
    			// Passing false means only the license is released, not the sessions.
    			this.Dispose(false);
    		}

    	   #endregion "New/Destructors"

    	   #region "Events/Delegagtes"

    		public delegate void ClientConnectingDelegate(IPEndPoint RemoteEndPoint, ref bool Cancel);
    		public delegate void ChangeDirDelegate(FtpSession FtpSession, string CurrentDir, string NewDir, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder);
    		public delegate void ClientCommandDelegate(FtpSession FtpSession, string Command, string Parameters, ref bool Cancel, ref string CancelMessage);
    		public delegate void ClientLoginDelegate(FtpSession FtpSession, ref bool Cancel, ref string CancelMessage);
    		public delegate void ClientLogoutDelegate(FtpSession FtpSession);
    		public delegate void DebugDelegate(FtpSession FtpSession, string Message);
    		public delegate void DeleteFileDelegate(FtpSession FtpSession, string Filename, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder);
    		public delegate void DirItemDelegate(FtpSession FtpSession, ref string Item, VirtualFolder virtualFolder);
    		public delegate void GetFileDelegate(FtpSession FtpSession, string Filename, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder);
    		public delegate void MakeDirDelegate(FtpSession FtpSession, string Dirname, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder);
    		public delegate void ProgressDelegate(FtpSession FtpSession, long BytesTransferred, long TransferSize);
    		public delegate void PutFileDelegate(FtpSession FtpSession, string Filename, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder);
    		public delegate void RemoveDirDelegate(FtpSession FtpSession, string Dirname, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder);
    		public delegate void RenameFileDelegate(FtpSession FtpSession, string CurrentName, string NewName, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder);
    		public delegate void SiteCommandDelegate(FtpSession FtpSession, string Arguments, ref bool Cancel, ref string CancelMessage);
    		public delegate void StateChangedDelegate(FtpSession FtpSession, FtpSession.States NewState, FtpSession.States OldState);
    		public delegate void TransferFinishedDelegate(FtpSession FtpSession, string Filename, bool WasGet, Exception Exception);
    		public delegate void TransferStartedDelegate(FtpSession FtpSession, string Filename, bool IsGet);
    		public delegate void UnrecognizedCommandDelegate(FtpSession FtpSession, string Command, ref bool Cancel, ref string CancelMessage);

    		/// <summary>Fires when a new client connects to the FTP server.</summary>
    		public event ClientConnectingDelegate ClientConnecting;
    		internal void RaiseClientConnectingEvent(IPEndPoint RemoteEndPoint, ref bool Cancel)
    		{
    			if (ClientConnecting != null)
    			{
    				// Handlers run in turn with the same ref flag, so each sees the value the
    				// previous one left; the last handler to write it decides.
    				ClientConnecting(RemoteEndPoint, ref Cancel);
    			}
    		}

    		/// <summary>Fires when a client is about to change to a new directory on the server.</summary>
    		public event ChangeDirDelegate ChangeDir;
    		internal void RaiseChangeDirEvent(FtpSession FtpSession, string CurrentDir, string NewDir, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder)
    		{
    			if (ChangeDir != null)
    			{
    				ChangeDir(FtpSession, CurrentDir, NewDir, ref Cancel, ref CancelMessage, virtualFolder);
    			}
    		}

    		/// <summary>Fires for every command a client sends to the FTP server.</summary>
    		public event ClientCommandDelegate ClientCommand;
    		/// <summary>
    		/// Fires for every command before it is handled; setting Cancel with a CancelMessage
    		/// lets the host refuse the command.
    		/// </summary>
    		internal void RaiseClientCommandEvent(FtpSession FtpSession, string Command, string Parameters, ref bool Cancel, ref string CancelMessage)
    		{
    			if (ClientCommand != null)
    			{
    				ClientCommand(FtpSession, Command, Parameters, ref Cancel, ref CancelMessage);
    			}
    		}

    		/// <summary>Fires when a client authenticates to the FTP server.</summary>
    		public event ClientLoginDelegate ClientLogin;
    		internal void RaiseClientLoginEvent(FtpSession FtpSession, ref bool Cancel, ref string CancelMessage)
    		{
    			if (ClientLogin != null)
    			{
    				ClientLogin(FtpSession, ref Cancel, ref CancelMessage);
    			}
    		}

    		/// <summary>Fires when a client disconnects from the FTP server.</summary>
    		public event ClientLogoutDelegate ClientLogout;
    		internal void RaiseClientLogoutEvent(FtpSession FtpSession)
    		{
    			if (ClientLogout != null)
    			{
    				ClientLogout(FtpSession);
    			}
    		}

    		/// <summary>Fires when the FTP server sends debugging messages.</summary>
    		public event DebugDelegate Debug;
    		internal void RaiseDebugEvent(FtpSession FtpSession, string Message)
    		{
    			if (Debug != null)
    			{
    				Debug(FtpSession, Message);
    			}
    		}

    		/// <summary>Fires when a client attempts to delete a file on the FTP server.</summary>
    		public event DeleteFileDelegate DeleteFile;
    		internal void RaiseDeleteFileEvent(FtpSession FtpSession, string Filename, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder)
    		{
    			if (DeleteFile != null)
    			{
    				DeleteFile(FtpSession, Filename, ref Cancel, ref CancelMessage, virtualFolder);
    			}
    		}

    		/// <summary>Fires for each item that is being listed in response to a client dir request.</summary>
    		public event DirItemDelegate DirItem;
    		internal void RaiseDirItemEvent(FtpSession FtpSession, ref string Item, VirtualFolder virtualFolder)
    		{
    			if (DirItem != null)
    			{
    				// Handlers may rewrite Item through the ref to change or hide the listing
    				// line.
    				DirItem(FtpSession, ref Item, virtualFolder);
    			}
    		}

    		/// <summary>Fires when a client downloads a file from the FTP server.</summary>
    		public event GetFileDelegate GetFile;
    		internal void RaiseGetFileEvent(FtpSession FtpSession, string Filename, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder)
    		{
    			if (GetFile != null)
    			{
    				GetFile(FtpSession, Filename, ref Cancel, ref CancelMessage, virtualFolder);
    			}
    		}

    		/// <summary>Fires when a client creates a new directory on the FTP server.</summary>
    		public event MakeDirDelegate MakeDir;
    		internal void RaiseMakeDirEvent(FtpSession FtpSession, string Dirname, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder)
    		{
    			if (MakeDir != null)
    			{
    				MakeDir(FtpSession, Dirname, ref Cancel, ref CancelMessage, virtualFolder);
    			}
    		}

    		/// <summary>Fires periodically when a client is uploading/downloading a file so you can do a progress indicator.</summary>
    		public event ProgressDelegate Progress;
    		internal void RaiseProgressEvent(FtpSession FtpSession, long BytesTransferred, long TransferSize)
    		{
    			if (Progress != null)
    			{
    				Progress(FtpSession, BytesTransferred, TransferSize);
    			}
    		}

    		/// <summary>Fires when a client uploads a file to the FTP server.</summary>
    		public event PutFileDelegate PutFile;
    		internal void RaisePutFileEvent(FtpSession FtpSession, string Filename, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder)
    		{
    			if (PutFile != null)
    			{
    				PutFile(FtpSession, Filename, ref Cancel, ref CancelMessage, virtualFolder);
    			}
    		}

    		/// <summary>Fires when a client removes a directory on the FTP server.</summary>
    		public event RemoveDirDelegate RemoveDir;
    		internal void RaiseRemoveDirEvent(FtpSession FtpSession, string Dirname, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder)
    		{
    			if (RemoveDir != null)
    			{
    				RemoveDir(FtpSession, Dirname, ref Cancel, ref CancelMessage, virtualFolder);
    			}
    		}

    		/// <summary>Fires when a client renames a file or directory on the FTP server.</summary>
    		public event RenameFileDelegate RenameFile;
    		internal void RaiseRenameFileEvent(FtpSession FtpSession, string CurrentName, string NewName, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder)
    		{
    			if (RenameFile != null)
    			{
    				RenameFile(FtpSession, CurrentName, NewName, ref Cancel, ref CancelMessage, virtualFolder);
    			}
    		}

    		/// <summary>Fires when a client sends the SITE command to the FTP server.</summary>
    		public event SiteCommandDelegate SiteCommand;
    		internal void RaiseSiteCommandEvent(FtpSession FtpSession, string Arguments, ref bool Cancel, ref string CancelMessage)
    		{
    			if (SiteCommand != null)
    			{
    				SiteCommand(FtpSession, Arguments, ref Cancel, ref CancelMessage);
    			}
    		}

    		/// <summary>Fires when the internal state of a session object changes.</summary>
    		public event StateChangedDelegate StateChanged;
    		internal void RaiseStateChangedEvent(FtpSession FtpSession, FtpSession.States NewState, FtpSession.States OldState)
    		{
    			if (StateChanged != null)
    			{
    				StateChanged(FtpSession, NewState, OldState);
    			}
    		}

    		/// <summary>Fires when a file upload or download has finished.</summary>
    		public event TransferFinishedDelegate TransferFinished;
    		internal void RaiseTransferFinishedEvent(FtpSession FtpSession, string Filename, bool WasGet, Exception Exception)
    		{
    			if (TransferFinished != null)
    			{
    				TransferFinished(FtpSession, Filename, WasGet, Exception);
    			}
    		}

    		/// <summary>Fires when a file upload or download functionality is about to occur</summary>
    		public event TransferStartedDelegate TransferStarted;
    		internal void RaiseTransferStartedEvent(FtpSession FtpSession, string Filename, bool IsGet)
    		{
    			if (TransferStarted != null)
    			{
    				TransferStarted(FtpSession, Filename, IsGet);
    			}
    		}

    		/// <summary>Fires when the client sends a command the FTP server does not understand.</summary>
    		public event UnrecognizedCommandDelegate UnrecognizedCommand;
    		internal void RaiseUnrecognizedCommandEvent(FtpSession FtpSession, string Command, ref bool Cancel, ref string CancelMessage)
    		{
    			if (UnrecognizedCommand != null)
    			{
    				UnrecognizedCommand(FtpSession, Command, ref Cancel, ref CancelMessage);
    			}
    		}

    		/// <summary>Performs the actual Dispose operation.</summary>
    		/// <param name="disposing">True to also dispose of the managed resources.</param>
    		protected virtual void Dispose(bool disposing)
    		{
    			// This guard makes repeat calls skip cleanup, but the Disposed event below still
    			// fires on every call.
    			if (!this.IsDisposed)
    			{
    				// Sessions are touched only on an explicit Dispose. From the finalizer they
    				// may already have been finalized. Each failure is swallowed so the rest are
    				// still disposed.
    				if (disposing)
    				{
    					if (m_listensocket != null)
    					{
    						m_state = States.Stopping;
    						m_listensocket.Close();
    						m_state = States.Stopped;
    					}

    					foreach (FtpSession fs in m_sessions)
    					{
    						try
    						{
    							fs.Dispose();
    						}
    						catch
    						{
    						}
    					}
    				}

    				// The license is released on both paths, including from the finalizer.
    				if (m_License != null)
    				{
    					m_License.Dispose();
    					m_License = null;
    				}

    				this.IsDisposed = true;
    			}

    			// This also fires from the finalizer, on the finalizer thread, when Dispose was
    			// never called.
    			if (DisposedEvent != null)
    			{
    				DisposedEvent(this, EventArgs.Empty);
    			}
    		}

    		/// <summary>Fired when the component has been Disposed</summary>
    		[Description("Fired when the component has been Disposed")]
    		public event EventHandler Disposed
    		{
    			// A lock-free add. If another thread changed the field between the read and the
    			// CompareExchange, the loop retries with the newer value so no handler is lost.
    			add
    			{
    				var handler = DisposedEvent;
    				EventHandler newHandler;
    				EventHandler combinedHandler;
    				do
    				{
    					combinedHandler = handler;
    					newHandler = (EventHandler) Delegate.Combine(combinedHandler, value);
    					handler = Interlocked.CompareExchange(ref DisposedEvent, newHandler, combinedHandler);
    				} while (handler != combinedHandler);
    			}

    			// The same retry loop as add, using Delegate.Remove.
    			remove
    			{
    				var handler = DisposedEvent;
    				EventHandler newHandler;
    				EventHandler combinedHandler;
    				do
    				{
    					combinedHandler = handler;
    					newHandler = (EventHandler) Delegate.Remove(combinedHandler, value);
    					handler = Interlocked.CompareExchange(ref DisposedEvent, newHandler, combinedHandler);
    				} while (handler != combinedHandler);
    			}
    		}

    		/// <summary>Dispose any managed resources used by this component.</summary>
    		//Implements IComponent.Dispose()
    		public void Dispose()
    		{
    			//Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    			this.Dispose(true);
    			// Cleanup has already run, so the finalizer is not needed.
    			GC.SuppressFinalize(this);
    		}

    		private bool IsDisposed = false;    //Flag: Has Dispose already been called?
    		private ISite m_Site;               //The designer site used at design time
    		internal License m_License;
    		private EventHandler DisposedEvent;

    		/// <summary>Gets or sets the design Site all IComponents must implement this for Components, Implements IComponent.Get</summary>
    		[Browsable(false)]
    		public ISite Site
    		{
    			get
    			{
    				return m_Site;
    			}
    			set
    			{
    				m_Site = value;
    			}
    		}

    	   #endregion "Events/Delegates"

    	   #region "Converted Code"

    		/// <summary>Starts the FTP server.</summary>
    		public void Start(bool isIpV6)
    		{
    			// If Bind or Listen throws, State stays Starting and the exception reaches the
    			// caller.
    			m_state = States.Starting;

                if(isIpV6)
                {
                    m_listensocket = new Socket(AddressFamily.InterNetworkV6, SocketType.Stream, ProtocolType.Tcp);
                }
                else
                {
                    m_listensocket = new Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp);
                }

                // The endpoint's address family must match the socket chosen by isIpV6, or Bind
                // throws a SocketException.
                m_listensocket.Bind(m_localendpoint);
                // At most 10 connections may wait in the queue before they are accepted.
                m_listensocket.Listen(10);
                // Only one accept is outstanding at a time; each callback queues the next.
                m_listensocket.BeginAccept(new AsyncCallback(Accept_Connection), null);
                m_state = States.Started;
            }

            /// <summary>Stops the FTP server.</summary>
            /// <param name="Kill"></param>
            /// <remarks>You may specify whether or not to let everyone else finish their requests or just kill the server right now.</remarks>
            public void Stop(bool Kill)
			{
				// This must be set before the socket is closed; otherwise the accept callback
				// could queue a new BeginAccept on a closed socket.
				m_state = States.Stopping;
				// Closing the socket completes the pending BeginAccept. Its EndAccept then throws
				// ObjectDisposedException, which Accept_Connection expects and ignores.
				m_listensocket.Close();

			    // Start must have run first, because m_listensocket is null until then.
			    foreach (FtpSession fs in m_sessions)
				{
					if (!Kill)
					{
						// Shutdown lets a session finish its current request; Kill ends it at
						// once.
						fs.Shutdown();
					}
					else
					{
						fs.Kill();
					}
				}

				m_state = States.Stopped;
			}

			/// <summary>
			/// Runs on a thread-pool thread for each accepted connection. No exception may escape
			/// it, so everything is caught below and the accept loop survives a bad client.
			/// </summary>
			private void Accept_Connection(IAsyncResult ar)
			{
				try
				{
					Socket client = null;
					try
					{
						client = m_listensocket.EndAccept(ar);

						bool cancel = false;

						// A TCP socket's RemoteEndPoint is an IPEndPoint, so the cast holds. The
						// handler runs before any session exists, and a cancel closes the socket
						// without sending any reply.
						RaiseClientConnectingEvent((IPEndPoint) client.RemoteEndPoint, ref cancel);

						if (cancel)
						{
							client.Close();
						}
						else
						{
							FtpSession fs = null;

							// The template is non-null by default, so cloning is the normal path.
							// The plain constructor is used only when NewSessionTemplate has been
							// set to null.
							if ((m_newsessiontemplate != null))
							{
								fs = (FtpSession) m_newsessiontemplate.Clone();
								// The clone carries the template's settings. Socket and parent are
								// set afterwards so each session uses its own connection and
								// points back to this server.
								fs._cmdSock = client;
								fs._server = this;
							}
							else
							{
								fs = new FtpSession(this, client);
							}
							// The session is added before its thread starts. If that throws, the session is
							// disposed and the error swallowed, so one failed client does not stop
							// new accepts.
							try
							{
								m_sessions.Add(fs);
								fs.SessionThreadProc();
							}
							catch
							{
								try
								{
									fs.Dispose();
								}
								catch
								{
								}
							}
						}
					}
					finally
					{
						// This runs in the finally block, so the next accept is queued even when
						// the connecting handler throws or a session fails to start. Stop sets
						// Stopping before closing the socket, so the callback that closing
						// triggers does not re-arm.
						if (State != States.Stopping && State != States.Stopped)
						{
						    m_listensocket.BeginAccept(new AsyncCallback(Accept_Connection), null);
						}
					}
				}
				catch (ObjectDisposedException)
				{
					//ignore
				}
				catch (System.Threading.ThreadAbortException)
				{
					//ignore
				}
				catch (Exception ex)
				{
					// By this point the finally block has already re-queued the accept, so the
					// server keeps listening after the error is logged.
					Console.Error.WriteLine("---------------------------------");
					Console.Error.WriteLine(ex.ToString());
					Console.Error.WriteLine("---------------------------------");
				}
			}
	   #endregion "Converted Code"
	   #region "Properties"
			/// <summary>Gets/sets the name of this server.</summary>
			public string ServerName
			{
				get
				{
					return m_servername;
				}
				set
				{
					m_servername = value;
					// Setting the name rebuilds the whole reply table, replacing any custom
					// ReplyStrings set earlier. Set ServerName first.
					m_replystrings = global::ReplyStringTable.Create(this);
				}
			}

			/// <summary>Get/set the global upload speed limit for this server in kilobytes per second (k/s).</summary>
			public int GlobalUploadSpeedKiloBytes
			{
				get
				{
					return m_globaluploadspeedkb;
				}
				set
				{
					m_globaluploadspeedkb = value;
				}
			}

			/// <summary>Get/set the global download speed limit for this server in kilobytes per second (k/s).</summary>
			public int GlobalDownloadSpeedKiloBytes
			{
				get
				{
					return m_globaldownloadspeedkb;
				}
				set
				{
					m_globaldownloadspeedkb = value;
				}
			}

			/// <summary>Get/set the buffer size used by this server and all its sessions.</summary>
			public int BufferSize
			{
				get
				{
					return m_buffersize;
				}
				set
				{
					m_buffersize = value;
				}
			}

			/// <summary>Gets the IP addresses masqueraded when using passive mode.</summary>
			/// <remarks> Note that port numbers should be pre-opened on your firewall in your proxy NAT server so passive transfers will always succeed.</remarks>
			public string PassiveIpAddress
			{
				get
				{
					return m_passiveip;
				}
				set
				{
					m_passiveip = value;
				}
			}

			/// <summary>Gets or sets the lowest port number to use for passive connections on this server.</summary>
			public int PassivePortStart
			{
				get
				{
					return m_passiveportstart;
				}
				set
				{
					m_passiveportstart = value;
				}
			}

			/// <summary>Gets or sets the highest port number to use for passive connections on this server.</summary>
			public int PassivePortEnd
			{
				get
				{
					return m_passiveportend;
				}
				set
				{
					m_passiveportend = value;
				}
			}

			/// <summary>Gets a collection of clients connected to this FTP server.</summary>
			public FtpSessions Sessions
			{
				get
				{
					return m_sessions;
				}
			}

			/// <summary>Gets or sets the local EndPoint you want this FTP server to listen on.</summary>
			public IPEndPoint LocalEndPoint
			{
				get
				{
					return m_localendpoint;
				}
				set
				{
					m_localendpoint = value;
				}
			}

			/// <summary>Gets or sets an FTP session object you'd like the FtpServer component to clone when it serves files for the client.</summary>
			/// <remarks>This allows you to model your FTP session object on your codebase and do cool and more advanced things with it than 
			/// come standard on the FtpSession object.  Since the cloned object becomes the actual FTP session server-side session object, you
			/// can cast that ref to type FtpSession2 (or whatever you wish) in the event handlers to access these other members.</remarks>
			public FtpSession NewSessionTemplate
			{
				get
				{
					return m_newsessiontemplate;
				}
				set
				{
					// Setting this to null makes each connection get a plain FtpSession.
					m_newsessiontemplate = value;
				}
			}

			/// <summary>Gets the hashtable that stores the server reply strings.</summary>
			public Hashtable ReplyStrings
			{
				get
				{
					return m_replystrings;
				}
				set
				{
					m_replystrings = value;
				}
			}

			/// <summary>Gets the state of the server.</summary>
			public States State
			{
				get
				{
					return m_state;
				}
			}
		#endregion "Properties"
			/// <summary>Describes the state of this server.</summary>
			public enum States: int
			{
				/// <summary>
				/// Stopped is 0, so a new server reports Stopped before Start is called.
				/// </summary>
				Stopped,
				Starting,
				Started,
				Stopping
			}

            public static string LicenseKey = string.Empty;
		#region "Privs"

			private string m_servername = "FTP";     //"default name of the server"

			///<summary>Stores the global upload speed limit for this server.</summary>
			private int m_globaluploadspeedkb;
			///<summary>Stores the global download speed limit for this server.</summary>
			private int m_globaldownloadspeedkb;
			///<summary>Stores the buffer size in use by this server.</summary>
			private int m_buffersize = 1024 * 192;

			///<summary>Stores the IP address masqueraded when using passive mode.</summary>
			private string m_passiveip = string.Empty;
			///<summary>Stores the smallest port number to use for passive connections.</summary>
			private int m_passiveportstart = 5000;
			///<summary>Stores the largest port number to use for passive connections on this server.</summary>
			private int m_passiveportend = 5100;

			///<summary>Stores the collection of sessions on this server.</summary>
			FtpSessions m_sessions = new FtpSessions();
			///<summary>Stores the local EndPoint this server is listening on.</summary>
			private IPEndPoint m_localendpoint = new IPEndPoint(16777343L, 21);
			///<summary>Stores the templated clone session object.</summary>
			private FtpSession m_newsessiontemplate = new FtpSession();
			///<summary>Stores the list of reply strings.</summary>
			private Hashtable m_replystrings;


			///<summary>Represents the server's socket.</summary>
			private Socket m_listensocket;
			///<summary>Represents the state of the socket as a value of type states enum</summary>
			private States m_state;

		#endregion
		#region "License"
            internal static string rand = "kjPhhSL5iJFuy/W/lQC8LfeTfxFaPGF7/u/Etc3R2h3ilMeQvIhPFJOztMqUDBYv18zj2Mpv4KvMctMW2/Y9MbFJ8wYmbWVGGHqbz5TLM+KY8R/u9U7ydNB5t5K1r3j0j6L7bpMpgTWutET4UJhWgfyep/Jd8hX7eWB1kv/YKGA=";
		#endregion
	}
}
