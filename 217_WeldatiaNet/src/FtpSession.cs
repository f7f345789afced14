/*
 * Runs one FTP control connection on a background thread. It reads command lines, handles a user
 * line and then a password line to log on, and then sends each upper-cased verb to a handler. The
 * handlers map client paths onto VirtualFolder objects and real file-system paths. Data moves over
 * a separate transfer socket, _passiveSock: the port and passive handlers prepare it,
 * OpenTransferSock connects or accepts it just before a 150 reply, SendFile or ReceiveFile pump
 * it, and FinishTransfer closes and clears it. Some state carries between commands: a rename
 * source waits for the next command, a restart offset is used by the next retrieve, and the
 * current folder exists only after a successful login. Each raiser method in the event section
 * calls the session's own subscribers, or forwards to the owning FtpServer when there are none;
 * the handlers that change folders or touch files let subscribers veto through Cancel and
 * CancelMessage.
 */
using System;
using System.Timers;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Collections;
using System.IO;
using System.Management;
using SolneZa.Helper;
using SolneZa.Helper.Quotas;

namespace Weldatia.Net
{
    /// <summary>
    /// ICloneable copies the session's settings without its sockets (see Clone). IDisposable closes
    /// the control and transfer sockets.
    /// </summary>
    public class FtpSession : ICloneable, IDisposable
    {
        /// <summary>
        /// Delegates that carry Cancel and CancelMessage by ref let a subscriber veto the action.
        /// The calling handler then sends CancelMessage as the reply text if it is non-empty, and
        /// otherwise sends a default error code chosen by that handler.
        /// </summary>
        public delegate void ChangeDirDelegate(string CurrentDir, string NewDir, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder);
        public delegate void ClientCommandDelegate(string Command, string Parameters, ref bool Cancel, ref string CancelMessage);
        /// <summary>
        /// ReplyMessage is sent in place of the default reply both when the login is refused and
        /// when it is accepted.
        /// </summary>
        public delegate void ClientLoginDelegate(ref bool Cancel, ref string ReplyMessage);
        public delegate void ClientLogoutDelegate();
        public delegate void DebugDelegate(String Message);
        public delegate void DeleteFileDelegate(string Filename, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder);
        /// <summary>
        /// The handler may change Item. Setting it to null or empty leaves that entry out of the
        /// listing.
        /// </summary>
        public delegate void DirItemDelegate(ref string Item, VirtualFolder virtualFolder);
        public delegate void GetFileDelegate(string Filename, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder);
        public delegate void MakeDirDelegate(string Dirname, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder);
        /// <summary>
        /// TransferSize is the length reported by the wrapped stream at the moment of each call.
        /// During a receive this is the file's current length, not a final size.
        /// </summary>
        public delegate void ProgressDelegate(long BytesTransferred, long TransferSize);
        public delegate void PutFileDelegate(string Filename, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder);
        public delegate void RemoveDirDelegate(string Dirname, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder);
        public delegate void RenameFileDelegate(string CurrentName, string NewName, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder);
        public delegate void SiteCommandDelegate(string Arguments, ref bool Cancel, ref string CancelMessage);
        public delegate void StateChangedDelegate(States NewState, States OldState);
        /// <summary>
        /// Exception is the exception caught during the transfer, or null when none was thrown,
        /// which includes a client abort.
        /// </summary>
        public delegate void TransferFinishedDelegate(string Filename, bool WasGet, Exception Exception);
        public delegate void TransferStartedDelegate(string Filename, bool IsGet);
        public delegate void UnrecognizedCommandDelegate(string Command, ref bool Cancel, ref string CancelMessage);

        /// <summary>
        /// Supplies reply texts, buffer size, speed limits, the passive port range and addresses.
        /// It also receives every event that has no session-level subscriber, so the internal
        /// constructor refuses null.
        /// </summary>
        internal FtpServer _server;
        /// <summary>
        /// Control connection. Kill and the end of CommandThreadProc set it to null, after which
        /// RemoteEndPoint reports a zero endpoint.
        /// </summary>
        internal Socket _cmdSock;
        private Thread _commandThread;
        /// <summary>
        /// Set only by Shutdown. The command loop checks it only between lines, so a session
        /// blocked in Receive notices it after the next line arrives or the idle timeout fires.
        /// </summary>
        private bool _serverShutdown;
        /// <summary>
        /// Set by Kill, by a failed send in SendText, and by a refused login. The command loop
        /// exits at its next condition check.
        /// </summary>
        private bool _killFlag;
        /// <summary>
        /// Byte offset stored by OnRestart and applied by the next retrieve. FinishTransfer resets
        /// it to zero, so it covers a single transfer.
        /// </summary>
        private long _restartPosition;
        private bool _disposed;
        /// <summary>
        /// Read at the start of each SendFile or ReceiveFile. Changing it mid-transfer has no
        /// effect on the running transfer.
        /// </summary>
        private bool _disableSpeedLimits;
        /// <summary>
        /// Non-empty only between a rename-from command and the command that follows it. OnCommand
        /// rejects any other verb while it is set.
        /// </summary>
        private string _renameFilename = string.Empty;
        private string _renameFilenameNew = string.Empty;
        /// <summary>
        /// An empty value means that logon step has not completed; CommandThreadProc chooses the
        /// logon or command handler from these two fields.
        /// </summary>
        internal string _sessionLogon = string.Empty;
        internal string _sessionPass = string.Empty;
        private Hashtable _extendedProperties = new Hashtable();
        /// <summary>
        /// Seconds. GetNextCommandLine multiplies it by 1000 for the socket receive timeout, so the
        /// default of 120 becomes 120000 ms.
        /// </summary>
        private int m_IdleTimeout = 120;
        /// <summary>
        /// Client address and port for active connections, set by OnPort. OpenTransferSock connects
        /// here whenever it has no listener to accept from.
        /// </summary>
        private IPAddress _passiveAddress;
        private int _passivePort;
        /// <summary>
        /// Holds a listener after a passive command, a connected data socket inside a transfer, and
        /// null after FinishTransfer. CloseTransferSock closes it but keeps the reference.
        /// </summary>
        private Socket _passiveSock;
        /// <summary>
        /// Created only by the parameterless constructor, so clones have it and sessions built by
        /// the internal constructor do not. Elapsed runs on a thread-pool thread, separate from the
        /// command thread.
        /// </summary>
        private System.Timers.Timer timer1;
        /// <summary>
        /// Null until OnLogonPassword accepts the login. CurrentDirectory, FindVirtualFolder and
        /// the path handlers all read it.
        /// </summary>
        private VirtualFolder _currentVirtualFolder;
        /// <summary>
        /// Extra folders shown beside the root's real entries. SendDirectoryListing merges them
        /// only when listing the root.
        /// </summary>
        private VirtualFolders _virtualFolders = new VirtualFolders();
        private bool _resolveLinks;
        /// <summary>
        /// Built from the same value this code uses as the root path and as the segment separator.
        /// RootDirectory's setter replaces the object.
        /// </summary>
        private VirtualFolder _rootFolder = new VirtualFolder(global::N.a(-1498507315), global::N.a(-1498507712));
        internal States _state;
        /// <summary>
        /// Running totals over every transfer of the session, counting only bytes that passed the
        /// abort check in the transfer loops.
        /// </summary>
        internal long _totalBytesReceived;
        internal long _totalBytesSent;
        /// <summary>
        /// Seconds applied as the data socket's send or receive timeout. A value of zero or less
        /// leaves the socket's timeout unchanged.
        /// </summary>
        internal int _transferTimeout = 60;

        /// <summary>
        /// A timer tick ends a passive wait that has outlived the timer interval and disarms the
        /// timer so it does not repeat.
        /// </summary>
        private void timer1_Tick(object o, ElapsedEventArgs e)
        {
            try
            {
                if (_passiveSock != null)
                {
                    // A listening socket reports Connected as false. A passive listener still
                    // waiting for the client when the timer fires is therefore closed, which makes
                    // a blocked Accept in OpenTransferSock throw.
                    if (!_passiveSock.Connected)
                    {
                        // The socket is closed but not nulled, so OpenTransferSock later takes its
                        // Accept branch, fails, and falls back to an active connect.
                        this.CloseTransferSock();

                        try
                        {
                            timer1.Enabled = false;
                            timer1.Stop();
                            timer1.AutoReset = false;
                        }
                        catch { }
                    }
                    else
                    {// Socket is connected
                        try
                        {
                            timer1.Enabled = false;
                            timer1.Stop();
                            timer1.AutoReset = false;
                        }
                        catch { }
                    }
                }
            }
            catch
            {

            }
        }
        /// <summary>
        /// Naked constructor. 
        /// </summary>
        public FtpSession() 
        {
            // Sets a 30-second interval and hooks the tick handler but does not start the timer;
            // the passive handlers start it on Win32NT. Failures while creating the timer are
            // swallowed and leave timer1 null.
            try { 
                this.timer1 = new System.Timers.Timer();
                this.timer1.Interval = 30000;

                this.timer1.Elapsed += new ElapsedEventHandler(timer1_Tick);
            }
            catch{}
        }

        /// <summary>
        /// Used for live connections. It requires both the owning server and the accepted control
        /// socket and throws a plain Exception for either null. It does not create timer1.
        /// </summary>
        internal FtpSession(FtpServer s, Socket cs)
        {
            if (s == null)
                throw new Exception(global::N.a(-1498507702));

            if (cs == null)
                throw new Exception(global::N.a(-1498507774));

            _server = s;
            _cmdSock = cs;
        }

        /// <summary>
        /// Runs only when Dispose was never called. Dispose(false) then just marks the object
        /// disposed and leaves the sockets to their own finalization.
        /// </summary>
        ~FtpSession()
        {
            Dispose(false);
        }

        /// <summary>
        /// Suppresses finalization because the sockets have already been closed by Dispose(true).
        /// </summary>
        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Closes each socket at most once, guarded by _disposed. It does not stop the command
        /// thread or the timer, and it leaves the socket fields set.
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
            if (!_disposed)
            {
                if (disposing)
                {
                    if (_cmdSock != null)
                    {
                        try { _cmdSock.Close(); }
                        catch { }
                    }

                    if (_passiveSock != null)
                    {
                        try { _passiveSock.Close(); }
                        catch { }
                    }
                }

                // Set even on the finalizer path so that a later explicit Dispose does nothing.
                _disposed = true;
            }
        }

        /// <summary>
        /// Used to abort an in progress transfer.
        /// </summary>
        public void AbortTransfer()
        {
            // Closing the data socket makes the pending Send or Receive in SendFile or ReceiveFile
            // throw; that method's catch replies 451 and its finally cleans up. A transfer socket
            // must exist, or this call throws.
            _passiveSock.Close();
        }
            
        /// <summary>
        /// Die softly.
        /// </summary>
        public void Shutdown()
        {
            // The loop notices this only after GetNextCommandLine returns. It then raises logout,
            // moves to Disconnected and sends reply 421 through OnShutdown.
            _serverShutdown = true;
        }

        /// <summary>
        /// Die ungracefully.
        /// </summary>
        public void Kill()
        {
            // The flag stops the loop even if a close below fails. Closing the control socket
            // makes the command thread's blocked Receive fail, so GetNextCommandLine returns null
            // and the loop ends.
            _killFlag = true;
            try
            {
                _passiveSock.Close();
            }
            catch
            {
            }
            try
            {
                _cmdSock.Close();
            }
            catch
            {
            }
            // Nulling both fields makes the command thread's cleanup skip closing them again.
            _passiveSock = null;
            _cmdSock = null;
        }

        /// <summary>
        /// Sends the specified string to the client with a newline character appended.
        /// </summary>
        /// <param name="Text">Text to send to the client.</param>
        public void SendText(string Text) 
        {
            // Appends the terminator unless the text already ends with it. The text must not be
            // null, which is why every reply code passed to Reply must exist in the server's
            // ReplyStrings.
            if (!Text.EndsWith(global::N.a(-1498507302))) 
                Text += global::N.a(-1498507302);

            // Every outgoing reply goes to the Debug event as well as each received line, so Debug
            // subscribers see both sides of the conversation.
            OnDebug(Text);
            try
            {
                // Encoding.Default is also used to decode incoming command lines in
                // GetNextCommandLine.
                _cmdSock.Send(Encoding.Default.GetBytes(Text));
            }
            catch
            {
                // A failed send does not throw to the caller. The flag ends the session after the
                // current command finishes.
                _killFlag = true;
            }
        }

        /// <summary>
        /// Clones this <see cref="FtpSession">session</see>.
        /// </summary>
        /// <remarks>
        /// The returned session will not have its socket set.
        /// </remarks>
        /// <returns>Session object with all the attributes cloned.</returns>
        public Object Clone()
        {
            // Copies folders, extended properties, idle timeout, link setting, active address and
            // server. The Hashtable clone is shallow, and the root and folder list use their own
            // Clone. Sockets, logon, counters, state, event subscribers, transfer timeout and the
            // speed-limit flag are not copied.
            return new FtpSession()
            {
                _currentVirtualFolder = _currentVirtualFolder,
                _extendedProperties = (Hashtable)_extendedProperties.Clone(),
                m_IdleTimeout = m_IdleTimeout,
                _passiveAddress = _passiveAddress,
                _resolveLinks = _resolveLinks,
                _rootFolder = (VirtualFolder)_rootFolder.Clone(),
                _virtualFolders = (VirtualFolders)_virtualFolders.Clone(),
                _server = _server
            };
        }

        internal void SessionThreadProc()
        {
            // Starts the command loop on its own thread and returns at once; the caller does not
            // wait for the session to end.
            _commandThread = new Thread(new ThreadStart(CommandThreadProc));
            
            // Work around to exit out automatically
            _commandThread.IsBackground = true;
            
            // A background thread does not keep the process alive, so sessions still running do
            // not block process exit.
            _commandThread.Start();
        }

        private void CommandThreadProc()
        {
            try
            {
                // The state stays Connecting until OnLogonPassword accepts the login and switches
                // it to Connected.
                SetState(States.Connecting);
                
                // send 220 server type		
                Reply(220);

                for (;!_serverShutdown && !_killFlag;)
                {
                    string cmd = GetNextCommandLine();
                    OnDebug(cmd);
                    
                    // A null line means the peer closed, the idle timeout expired or the socket
                    // failed. The shutdown flag is checked again because it may have been set
                    // while Receive was blocking.
                    if (cmd == null || _serverShutdown)
                        break;

                    // This test runs before the logon routing, so the client can end the session
                    // even before logging in. It compares the whole upper-cased line, so a line
                    // carrying arguments does not match here.
                    if (cmd.ToUpper() == global::N.a(-1498507559))
                    {
                        try
                        {
                            Reply(221);
                            _cmdSock.Shutdown(SocketShutdown.Send);
                            _cmdSock.Close();
                            break;
                        }
                        catch
                        {
                            break;
                        }
                    }

                    // Each line takes exactly one route. Until a non-empty name is stored, lines
                    // go to OnLogonName; until a non-empty password is stored, they go to
                    // OnLogonPassword; after that, they go to OnCommand.
                    if (_sessionLogon == string.Empty)
                    {
                        OnLogonName(cmd);
                    }
                    else if (_sessionPass == string.Empty)
                    {
                        OnLogonPassword(cmd);
                    }
                    else
                    {
                        OnCommand(cmd);
                    }
                }

                // Logout / cleanup
                try
                {
                    OnClientLogout();
                }
                catch (Exception ex)
                {
                    // An exception from a logout subscriber is discarded so that the state change
                    // and socket cleanup below still run.
                    ex.ToString();
                }

                // Subscribers see Disconnected before the sockets close, while RemoteEndPoint can
                // still report the peer.
                SetState(States.Disconnected);

                // The 421 reply is attempted on the control socket before it is closed below;
                // SendText swallows a failure there.
                if (_serverShutdown)
                    OnShutdown();

                if (_cmdSock != null)
                {
                    try { _cmdSock.Close(); }
                    catch { }
                }

                if (_passiveSock != null)
                {
                    try { _passiveSock.Close(); }
                    catch { }
                }

                _passiveSock = null;
                _cmdSock = null;

                // Native C# threads only end when this method ends.   
            }
            catch 
            {
                // Any exception that escapes a handler ends the whole session. Each cleanup step
                // is wrapped on its own so that one failure does not skip the rest.
                try { Reply(451); }
                catch { }

                try { OnClientLogout(); }
                catch { }

                try { SetState(States.Disconnected); }
                catch { }

                if (_cmdSock != null)
                {
                    try { _cmdSock.Close(); }
                    catch { }
                }

                if (_passiveSock != null)
                {
                    try { _passiveSock.Close(); }
                    catch { }
                }

                _passiveSock = null;
                _cmdSock = null;
            }
        }

        /// <summary>
        /// Reply text comes from the server's table for code 421.
        /// </summary>
        private void OnShutdown()
        {
            Reply(421);
        }

        /// <summary>
        /// Returns one complete line, or null on disconnect, timeout or any socket error. A null
        /// result makes the command loop end the session.
        /// </summary>
        private string GetNextCommandLine() 
        {
            string result = null;

            try
            {
                // The timeout is reapplied before every line, so a new IdleTimeout value takes
                // effect at the next command. A timeout surfaces as an exception and becomes null
                // below.
                _cmdSock.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReceiveTimeout, m_IdleTimeout * 1000);
                // Linger on with 10 seconds lets a later Close wait up to that long for unsent
                // reply data.
                LingerOption lo = new LingerOption(true, 10);
                _cmdSock.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.Linger, lo);

                // The builder is local to this call and keeps gathering 128-byte chunks until
                // GetLine returns a complete line.
                CmdBuilder cb = new CmdBuilder();

                byte[] buffer = new byte[128];
                while (result == null)
                {
                    // This is a blocking call
                    int bytes = _cmdSock.Receive(buffer);

                    // Chances are that if this is 0, that the client has been disconnected.
                    if (bytes == 0)
                        return null;

                    // Each chunk is decoded on its own and appended; the loop repeats while the
                    // builder has no complete line.
                    cb.Append(Encoding.Default.GetString(buffer, 0, bytes));
                
                    result = cb.GetLine();
                }
            }
            catch 
            {
                result = null;
            }

            return result;
        }

        /// <summary>
        /// Accepts only a line at least five characters long whose first five characters,
        /// upper-cased, match the expected prefix. Any other line gets 530 and the session keeps
        /// waiting for a name.
        /// </summary>
        private void OnLogonName(string cmd) 
        {
            // This could be a Quit message from the user so lets check that
            // to prevent a lockup.
            if (cmd.Length < 5 || cmd.Substring(0, 5).ToUpper() != global::N.a(-1498507582)) 
            {
                // They tried to do something before logging on... get out.
                Reply(530);
                return;
            }
            
            Reply(331);
            // The name is everything after the first five characters, untrimmed. A 9-character
            // line yields a 4-character name. If nothing follows, the field stays empty and the
            // next line is treated as a name again.
            _sessionLogon = cmd.Substring(5);
        }

        /// <summary>
        /// Mirrors OnLogonName with its own prefix. A line that does not match gets 530 while the
        /// name is kept.
        /// </summary>
        private void OnLogonPassword(string cmd) 
        {
            if (cmd.Length < 5 || cmd.Substring(0, 5).ToUpper() != global::N.a(-1498507530)) 
            {
                // They tried to do something before logging on... get out.
                Reply(530);
                return;
            }
            
            // The password is stored before authentication so that ClientLogin subscribers can
            // read LogonName and LogonPassword. An empty password leaves the next line routed here
            // again.
            _sessionPass = cmd.Substring(5);

            // Authenticate
            bool Cancel = false;
            string CancelMessage = null;
            
            // Cancel starts false, so the login succeeds unless the session's ClientLogin
            // subscribers, or the server they fall back to, set it.
            OnClientLogin(ref Cancel, ref CancelMessage);
            if (Cancel)
            {
                if (CancelMessage != null && CancelMessage != string.Empty)
                {
                    SendText(CancelMessage);
                }
                else
                    Reply(520);
                
                // A refused login closes the control connection at once. The kill flag then makes
                // the loop exit at its next check instead of reading again.
                _cmdSock.Shutdown(SocketShutdown.Send);
                _cmdSock.Close();
                _killFlag = true;
                return;
            }
            
            // Auth OK, send 230
            if (CancelMessage != null && CancelMessage != string.Empty)
            {
                SendText(CancelMessage);
            }
            else
                Reply(230);
            
            // The session starts every login at the root folder object itself, not a copy.
            _currentVirtualFolder = _rootFolder;
            SetState(States.Connected);
        }

        /// <summary>
        /// Splits the line at its first space and runs the ClientCommand veto, a pending-rename
        /// check and the verb table, in that order. A verb not in the table goes to the
        /// UnrecognizedCommand event.
        /// </summary>
        private void OnCommand(string cmd) 
        {
            int pos = cmd.IndexOf(' ');
            // A space at index 1 or 2 means a verb shorter than three characters, which gets 500.
            // A leading space (index 0) leaves the whole line as the verb.
            if (pos > 0 && pos < 3) 
            {
                Reply(500);
                return;
            }

            string command;
            string parms = string.Empty;

            // For example "ABCD x y" gives the verb "ABCD" and the parameters "x y"; the
            // parameters keep their case and inner spaces.
            if (pos > 0) 
            {
                command = cmd.Substring(0, pos);
                parms = cmd.Substring(pos + 1);
            }
            else
                command = cmd;

            bool Cancel = false;
            string CancelMessage = null;
            // Subscribers see every command after login before it is handled. A veto with no
            // message replies 500.
            OnClientCommand(command, parms, ref Cancel, ref CancelMessage);
            if (Cancel)
            {
                if (CancelMessage != null && CancelMessage != string.Empty)
                        SendText(CancelMessage);
                else
                    Reply(500);

                return;
            }

            // A rename source survives only until the very next command. Anything other than the
            // rename-to verb clears it and gets 500, and that command is not executed.
            if (_renameFilename != string.Empty && command.ToUpper() != global::N.a(-1498507526)) 
            {
                // Your only choices are RNTO and QUIT - pick again
                Reply(500);
                _renameFilename = string.Empty;
                return;
            }

            // Only the verb is upper-cased for matching, and the first match in the sequence wins.
            // Several verbs accept two spellings, as the paired comparisons below show.
            string test = command.ToUpper();
            if (test == global::N.a(-1498507537))
            {
                OnAccount(parms);
                return;
            }
            if (test == global::N.a(-1498507632))
            {
                OnChangeDir(parms);
                return;
            }
            if (test == global::N.a(-1498507622) || test == global::N.a(-1498507633))
            {
                OnCdUp();
                return;
            }
            if (test == global::N.a(-1498507600))
            {
                OnExtendedPortAddress();
                return;
            }
            if (test == global::N.a(-1498507611))
            {
                OnPort(parms);
                return;
            }
            if (test == global::N.a(-1498507602))
            {
                OnPassive();
                return;
            }
            if (test == global::N.a(-1498507949))
            {
                OnPassiveExtended();
                return;
            }
            if (test == global::N.a(-1498507964))
            {
                OnSiteHelp(parms);
                return;
            }
            if (test == global::N.a(-1498507959))
            {
                OnSndBuf(parms);
                return;
            }
            if (test == global::N.a(-1498507918))
            {
                OnRcvBuf(parms);
                return;
            }
            if (test == global::N.a(-1498507929))
            {
                OnRetrieveFileFromServer(parms);
                return;
            }
            if (test == global::N.a(-1498507928))
            {
                OnSendFileToServer(parms);
                return;
            }
            if (test == global::N.a(-1498508003))
            {
                OnAppend(parms);
                return;
            }
            if (test == global::N.a(-1498508026))
            {
                OnCdCurrent(parms);
                return;
            }
            if (test == global::N.a(-1498508021))
            {
                OnRestart(parms);
                return;
            }
            if (test == global::N.a(-1498507972))
            {
                OnRenameFileOrDirectory(parms);
                return;
            }
            if (test == global::N.a(-1498507526))
            {
                OnRenameTo(parms);
                return;
            }
            if (test == global::N.a(-1498507999))
            {
                OnAbort();
                return;
            }
            if (test == global::N.a(-1498507990))
            {
                OnDeleteFileFromServer(parms);
                return;
            }
            if (test == global::N.a(-1498507809) || test == global::N.a(-1498507840))
            {
                OnRemoveDirectoryFromServer(parms);
                return;
            }
            if (test == global::N.a(-1498507830) || test == global::N.a(-1498507777))
            {
                OnPwd();
                return;
            }
            if (test == global::N.a(-1498507807) || test == global::N.a(-1498507798))
            {
                OnXmkd(parms);
                return;
            }
            if (test == global::N.a(-1498507876))
            {
                OnMdtm(parms);
                return;
            }
            if (test == global::N.a(-1498507903))
            {
                OnList(parms);
                return;
            }
            if (test == global::N.a(-1498507894))
            {
                OnNameList(parms);
                return;
            }
            if (test == global::N.a(-1498507841))
            {
                OnSite(parms);
                return;
            }
            // Answers with the fixed 214 text and ignores any parameters.
            if (test == global::N.a(-1498507872))
            {
                Reply(214);
                return;
            }
            // Answers 200 with no other effect.
            if (test == global::N.a(-1498508203))
            {
                Reply(200);
                return;
            }
            if (test == global::N.a(-1498508194))
            {
                OnFeat();
                return;
            }
            if (test == global::N.a(-1498508221))
            {
                OnSyst();
                return;
            }
            if (test == global::N.a(-1498508172))
            {
                OnFilesize(parms);
                return;
            }

            // Cancel and CancelMessage are the same variables passed to ClientCommand, so a
            // message that a ClientCommand subscriber left without cancelling is still present
            // here.
            OnUnrecognizedCommand(cmd, ref Cancel, ref CancelMessage);
            // The subscriber's text replaces 500 only when it both cancels and supplies a
            // non-empty message.
            if (!Cancel || (CancelMessage == null || CancelMessage == string.Empty))
            {
                Reply(500);
                return;
            }

            SendText(CancelMessage);
        }

        /// <summary>
        /// No reply is sent. Aborts during a transfer are detected by GetCommandAbort inside the
        /// transfer loops instead.
        /// </summary>
        private void OnAbort()
        {
        }

        /// <summary>
        /// Account information is not supported; every such command gets 500.
        /// </summary>
        private void OnAccount(string parms) 
        {
            Reply(500);
        }

        /// <summary>
        /// Appends incoming data to a file, creating the file when it does not exist yet.
        /// </summary>
        private void OnAppend(string parms)
        {
            string filePath;
            // The folder found here is only passed to the PutFile event. It resolves parms as a
            // path when possible and otherwise uses the current folder.
            VirtualFolder vfLocal = FindVirtualFolder(parms);
            if (vfLocal == null)
                vfLocal = FindVirtualFolder(CurrentDirectory);

            string RealFolder;
            string Name;
            // A false result with RealFolder set means the parent folder resolved but the name
            // does not exist yet, which is acceptable for an append. A null RealFolder means the
            // parent or the name was rejected.
            if (!GetRealFolderAndName(parms, out RealFolder, out Name))
            {
                if (RealFolder == null)
                {
                    Reply(550);
                    return;
                }
            }

            // The joined path uses the platform separator, e.g. a real folder and the name
            // "log.txt" become that folder followed by the separator and "log.txt".
            filePath = RealFolder + Path.DirectorySeparatorChar + Name;

            #region Get Paths
            bool Cancel = false;
            string CancelMessage = string.Empty;

            OnPutFile(filePath, ref Cancel, ref CancelMessage, vfLocal);

            if (Cancel)
            {
                if (CancelMessage != null && CancelMessage != string.Empty)
                {
                    SendText(CancelMessage);
                }
                else
                    Reply(552);

                return;
            }
            #endregion Get Paths

            try
            {
                // OpenOrCreate keeps existing content. ReadWrite sharing lets other readers and
                // writers open the file during the upload.
                using (FileStream f = new FileStream(filePath, FileMode.OpenOrCreate, FileAccess.Write, FileShare.ReadWrite))
                {
                    // Seeking to the end makes every received byte land after the existing
                    // content.
                    f.Seek(0, SeekOrigin.End);
                    // The data connection is set up before 150 is sent. If it fails, the catch
                    // replies 550 and no 150 goes out.
                    OpenTransferSock();
                    Reply(150);
                    
                    // Looks up the quota of the file's mount point and owner on Unix. Elsewhere it
                    // passes the first two elements returned by Misc.getWinMpAndDrive to
                    // WindowsQuota.
                    if (Environment.OSVersion.Platform == PlatformID.Unix)
                    {
                        ReceiveFile(f, filePath, LinuxCuota.getQuota(LinuxCuota.getMountPoint(filePath), Misc.getLnUser(filePath)));
                    }
                    else 
	                {
                        string[] mp = Misc.getWinMpAndDrive(filePath);
                        ReceiveFile(f, filePath, WindowsQuota.getQuota(filePath, mp[0], mp[1]));
	                }
                }
            }
            catch 
            {
                Reply(550);
            }
        }

        /// <summary>
        /// Moves to the parent of the current virtual folder, found by cutting its path at the last
        /// '/'.
        /// </summary>
        private void OnCdUp()
        {
            // At the root there is no parent; the current path is reported with 257 and nothing
            // changes.
            if (_currentVirtualFolder.VirtualPath == _rootFolder.VirtualPath)
            {
                OnPwd();
                return;
            }

            VirtualFolder parentVfolder;
            string currentVirtualPath = _currentVirtualFolder.VirtualPath;

            // For "/a/b" the slash is at index 2 and the parent is looked up as "/a". For "/a" the
            // index is 0 and the parent is the root. A path with no '/' gets 550.
            int forwardSlashIndex = currentVirtualPath.LastIndexOf('/');
            if (forwardSlashIndex < 0)
            {
                Reply(550);
                return;
            }            
            else if (forwardSlashIndex == 0)
            {
                parentVfolder = _rootFolder;
            }
            else
            {
                parentVfolder = FindVirtualFolder(currentVirtualPath.Substring(0, forwardSlashIndex));
            }

            if (parentVfolder == null)
            {
                Reply(550);
                return;
            }

            string Message = string.Empty;
            bool Cancel = false;
            // Subscribers receive both virtual paths and can veto. A veto with no message replies
            // 500 here.
            OnChangeDir(currentVirtualPath, parentVfolder.VirtualPath, ref Cancel, ref Message, parentVfolder);
            if (Cancel)
            {
                if (Message != null && Message != string.Empty)
                    SendText(Message);
                else
                    Reply(500);
            }
            else
            {
                _currentVirtualFolder = parentVfolder;
                // Success replies with 257 and the new path rather than 250.
                OnPwd();
            }
        }

        /// <summary>
        /// Not supported; always replies 500.
        /// </summary>
        private void OnCdCurrent(string parms)
        {
            Reply(500);
        }

        /// <summary>
        /// Resolves the argument against the current folder and makes it current after the
        /// ChangeDir veto.
        /// </summary>
        private void OnChangeDir(string parms)
        {
            // Removes exactly one leading character when the argument starts with the value on
            // this line.
            if (parms.StartsWith(global::N.a(-1498508167)))
                parms = parms.Substring(1);

            // An argument equal to this value is handed to OnCdUp, so its 257 reply applies.
            if (parms == global::N.a(-1498508192))
            {
                OnCdUp();
                return;
            }

            // A trailing '/' is dropped unless it is the whole argument, so "/docs/" becomes
            // "/docs" while "/" stays the root.
            if (parms.Length > 1 && parms[parms.Length - 1] == '/')
                parms = parms.Substring(0, parms.Length - 1);

            // A null result, from an empty argument or from any segment that does not exist, gets
            // 550.
            VirtualFolder vfNewFolder = FindVirtualFolder(parms);

            if (vfNewFolder == null)
            {
                Reply(550);
                return;
            }

            string Message = string.Empty;
            bool Cancel = false;
            if (!string.IsNullOrEmpty(vfNewFolder.RealPath))
            {
                DirectoryInfo di = new DirectoryInfo(vfNewFolder.RealPath);
                FileAttributes dira = di.Attributes;
            }

            // The veto sees the old and new virtual paths. A cancel with no message replies 552.
            OnChangeDir(_currentVirtualFolder.VirtualPath, vfNewFolder.VirtualPath, ref Cancel, ref Message, vfNewFolder);

            if (Cancel)
            {
                if (Message != null && Message != string.Empty)
                    SendText(Message);
                else
                    Reply(552);
            }
            else
            {
                // The resolved folder replaces the current one only after the veto passes, and 250
                // confirms it.
                _currentVirtualFolder = vfNewFolder;
                Reply(250);
            }
        }

        /// <summary>
        /// Turns a client path into a VirtualFolder by walking it one segment at a time from a
        /// fresh root. It returns null when the path is empty or any segment is missing.
        /// </summary>
        private VirtualFolder FindVirtualFolder(string path)
        {
            if ((path == null) || (path == string.Empty))
                return null;

            // The bare root path returns the shared root object itself rather than a walked copy.
            if (path == global::N.a(-1498507315))
                return _rootFolder;

            string newDir;
            // A path beginning with the separator is absolute. Otherwise it is appended to the
            // current virtual path, e.g. current "/a" and "b/c" give "/a/b/c".
            if (path.Substring(0, 1) == global::N.a(-1498507315))
                newDir = path;
            else if (_currentVirtualFolder.VirtualPath == global::N.a(-1498507315))
                newDir = global::N.a(-1498507315) + path;
            else
                newDir = _currentVirtualFolder.VirtualPath + global::N.a(-1498507315) + path;

            // The walk starts from a new root copy with the root's real path, so DirExists can
            // replace it without touching _rootFolder.
            VirtualFolder vfNewFolder = new VirtualFolder(global::N.a(-1498507315), _rootFolder.RealPath);
            // Splitting "/a/b/c" gives an empty first element and then "a", "b", "c"; the loop
            // below starts at index 1 to visit only the names.
            string[] dir = newDir.Split(new char[] { '/' });
            if (dir[0] == string.Empty)
                dir[0] = global::N.a(-1498507315); // Give us something to chew on.
            // Each step replaces vfNewFolder with the matched child, so after the loop it
            // describes the last segment.
            for (int q = 1; q < dir.Length; q++)
            {
                if (!DirExists(ref vfNewFolder, dir[q]))
                    return null;
            }

            return vfNewFolder;
        }

        /// <summary>
        /// Searches the entries listed for a folder for a name match, ignoring case. On a hit it
        /// replaces the folder, through the ref parameter, with a new VirtualFolder for that child,
        /// extending the virtual path and taking the entry's full real name.
        /// </summary>
        private bool DirExists(ref VirtualFolder folder, string name)
        {
            // The mounted folder list is passed at every level, not only at the root as in
            // SendDirectoryListing.
            foreach (FileSystemInfo item in FileSystemLister.GetEntries(folder, _virtualFolders))
            {
                // The first entry whose name matches wins. A file matches as well as a folder, so
                // a path can end on a file, which lets file handlers resolve a folder object for a
                // file name.
                if (item.Name.Equals(name, StringComparison.InvariantCultureIgnoreCase))
                {
                    // A mounted VirtualFolder is passed as the third argument so the new object is
                    // linked to it; real entries get the two-argument form.
                    if (item.GetType() == typeof(VirtualFolder))
                    {
                        if (folder.VirtualPath == global::N.a(-1498507315))
                            folder = new VirtualFolder(folder.VirtualPath + name, item.FullName, (VirtualFolder)item);
                        else
                            folder = new VirtualFolder(folder.VirtualPath + global::N.a(-1498507315) + name, item.FullName, (VirtualFolder)item);
                    }
                    else if (folder.VirtualPath == global::N.a(-1498507315))
                        folder = new VirtualFolder(folder.VirtualPath + name, item.FullName);
                    else
                        folder = new VirtualFolder(folder.VirtualPath + global::N.a(-1498507315) + name, item.FullName);

                    // Returning true without checking the entry type is what lets the walk end on
                    // a file.
                    return true;
                }
            }

            return false;
        }

        /// <summary>
        /// Lists the argument's folder, or the current one, with full formatted entries.
        /// </summary>
        private void OnList(string parms) 
        {
            SendDirectoryListing(parms, string.Empty, false);
        }

        /// <summary>
        /// Name-only listing. The argument may end with a file-name pattern, which is split off
        /// before listing.
        /// </summary>
        private void OnNameList(string parms)
        {
            // With no argument the current folder is listed with no pattern.
            if (string.IsNullOrEmpty(parms))
            {
                SendDirectoryListing(parms, string.Empty, true);
                return;
            }

            // Backslashes become '/' so that both separators split the pattern the same way.
            parms = parms.Replace('\\', '/');
            string pattern = string.Empty;
            if ((parms.LastIndexOf('/') != -1) & !parms.EndsWith(global::N.a(-1498507315)))
            {
                pattern = parms.Substring(parms.LastIndexOf('/') + 1).Trim();
                parms = parms.Substring(0, parms.LastIndexOf('/'));
            }
            else if (!parms.EndsWith(global::N.a(-1498507315)))
            {
                pattern = parms;
                parms = string.Empty;
            }

            SendDirectoryListing(parms, pattern, true);
        }

        /// <summary>
        /// Resolves the folder, opens the data connection and sends 150, then builds the whole
        /// listing in memory and sends it with SendFile. Errors before the data phase reply 552.
        /// </summary>
        private void SendDirectoryListing(string path, string pattern, bool namesOnly)
        {
            VirtualFolder vfLocal;
            ArrayList items;
            // Hidden entries are shown only when the path ends with one of these two values,
            // compared without case.
            bool showHidden = path.EndsWith(global::N.a(-1498508262), StringComparison.InvariantCultureIgnoreCase) | path.EndsWith(global::N.a(-1498508276), StringComparison.InvariantCultureIgnoreCase);

            try
            {
                if (path == null)
                    path = string.Empty;

                // An argument whose first character matches this value is dropped, so the current
                // folder is listed instead.
                if (path.Length > 0 && path.Substring(0, 1).Equals(global::N.a(-1498508233)))
                    path = string.Empty;

                // The empty path and these two values all mean the current folder; anything else
                // goes through FindVirtualFolder.
                if (path == null || path == string.Empty || path == global::N.a(-1498508225) || path == global::N.a(-1498508276))
                    vfLocal = _currentVirtualFolder;
                else
                    vfLocal = FindVirtualFolder(path);

                if (vfLocal == null)
                {
                    Reply(550);
                    return;
                }

                // Mounted folders are merged in only when the listed folder is the root. Deeper
                // folders get an empty collection, so mounts appear only at the top level.
                if (vfLocal.Name == null || vfLocal.Name == global::N.a(-1498507315) || vfLocal.Name == string.Empty)
                    items = FileSystemLister.GetEntries(vfLocal, _virtualFolders, pattern);
                else
                    items = FileSystemLister.GetEntries(vfLocal, new VirtualFolders(), pattern);

                // The data connection comes before 150, and the whole block sits inside the try so
                // that a connection failure replies 552 instead of 150.
                OpenTransferSock();
                Reply(150);
            }
            catch
            {
                // The reference is dropped without closing, so the next OpenTransferSock starts
                // with an active connect.
                Reply(552);
                _passiveSock = null;
                return;
            }

            // The listing is built fully before any byte is sent, so its total length is known to
            // SendFile's progress reports.
            using (MemoryStream list = new MemoryStream())
            {
                foreach (FileSystemInfo item in items)
                {
                    if (item.Name != string.Empty)
                    {
                        string itemName = item.Name;
                        // Hidden entries are skipped unless showHidden was set from the argument.
                        if ((item.Attributes & FileAttributes.Hidden) != FileAttributes.Hidden || showHidden)
                        {
                            // DirItem may blank itemName to hide the entry. The bytes written
                            // below are built from the entry itself.
                            OnDirItem(ref itemName, vfLocal);
                            if (!string.IsNullOrEmpty(itemName))
                            {
                                byte[] buff;
                                // Full listings use FileSystemLister's formatted line for each
                                // entry. Name-only listings write the name with a folder prefix.
                                if (!namesOnly)
                                {
                                    buff = Encoding.Default.GetBytes(FileSystemLister.FormatEntry(item));
                                }
                                else
                                {
                                    string prefix = string.Empty;
                                    // When listing a folder other than the current one, each name
                                    // is prefixed with that folder's path relative to the current
                                    // one. For current "/a" and listed "/a/b/c", the text after
                                    // "/a" is "/b/c", trimmed to "b/c" and ending with the
                                    // separator.
                                    if (_currentVirtualFolder.VirtualPath != vfLocal.VirtualPath)
                                    {
                                        // A listed folder outside the current one keeps its full
                                        // virtual path as the prefix.
                                        if (vfLocal.VirtualPath.StartsWith(_currentVirtualFolder.VirtualPath))
                                            prefix = vfLocal.VirtualPath.Substring(vfLocal.VirtualPath.IndexOf(_currentVirtualFolder.VirtualPath) + _currentVirtualFolder.VirtualPath.Length).TrimStart('/');
                                        else
                                            prefix = vfLocal.VirtualPath;

                                        if (!prefix.EndsWith(global::N.a(-1498507315)))
                                            prefix += global::N.a(-1498507315);
                                    }

                                    buff = Encoding.Default.GetBytes(prefix + item.Name + global::N.a(-1498507302));
                                }

                                list.Write(buff, 0, buff.Length);
                            }
                        }
                    }
                }

                // Rewinds so that SendFile reads the listing from its first byte.
                list.Seek(0, SeekOrigin.Begin);
                // A null file path makes SendFile use the GettingDirectoryListing state and skip
                // the transfer started and finished events.
                SendFile(list, null);
            }
        }

        /// <summary>
        /// Looks up the reply text for the code in the server's ReplyStrings table. A missing code
        /// gives null, which makes SendText throw.
        /// </summary>
        private void Reply(int code)
        {
            SendText((string)_server.ReplyStrings[code]);
        }

        /// <summary>
        /// Formats the code and a message with the format value on this line, e.g. for error
        /// replies that carry an exception message.
        /// </summary>
        private void Reply(int code, string message)
        {
            SendText(String.Format(global::N.a(-1498508255), code, message));
        }

        /// <summary>
        /// Produces a connected data socket in _passiveSock. With no listener it binds locally and
        /// connects to the address from OnPort (active mode). With a listener it accepts the
        /// client's connection (passive mode). A failed accept falls back to an active connect.
        /// </summary>
        private void OpenTransferSock()
        {
            int port = 0;
            // Null here means no passive command is pending, for example after FinishTransfer or
            // on a fresh session.
            if (_passiveSock == null)
            {
                _passiveSock = new Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp);
                // A newly created socket is unbound, so this branch always binds before
                // connecting.
                if (_passiveSock.LocalEndPoint == null)
                {
                    // Binds to the first free port from FindFreePort. If that bind fails, port 0
                    // lets the system pick one.
                    port = FindFreePort();
                    try
                    {
                        _passiveSock.Bind(new IPEndPoint(IPAddress.Any, port));
                    }
                    catch
                    {
                        _passiveSock.Bind(new IPEndPoint(IPAddress.Any, 0));
                    }
                }

                // Needs an address from an earlier OnPort; without one the endpoint cannot be
                // built and the caller's catch replies with an error.
                _passiveSock.Connect(new IPEndPoint(_passiveAddress, _passivePort));
                return;
            }

            // A non-null socket here is treated as a listener from OnPassive or OnPassiveExtended,
            // or as a socket already closed by CloseTransferSock or timer1_Tick.
            Socket listenSock = _passiveSock;
            try
            {
                // Accept blocks the command thread until the client connects. The accepted socket
                // replaces the listener, which is closed because only one data connection per
                // listen is used.
                _passiveSock = listenSock.Accept();
                listenSock.Close();
            }
            catch
            {
                // Reached when Accept throws, including when the socket was already closed. After
                // OnPort this is how the active connection to the client's address gets made.
                _passiveSock = new Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp);
                if (_passiveSock.LocalEndPoint == null)
                {
                    port = FindFreePort();
                    try
                    {
                        _passiveSock.Bind(new IPEndPoint(IPAddress.Any, port));
                    }
                    catch
                    {
                        _passiveSock.Bind(new IPEndPoint(IPAddress.Any, 0));
                    }
                }

                _passiveSock.Connect(new IPEndPoint(_passiveAddress, _passivePort));
            }
        }

        /// <summary>
        /// Scans upward for the first port that IsPortFree can bind on the control connection's
        /// local address: from 4 on Win32NT and from 1024 elsewhere.
        /// </summary>
        private int FindFreePort()
        {
            int port = 0;
            if (Environment.OSVersion.Platform == PlatformID.Win32NT)
                port = 4;
            else
                port = 1024;

            // The address is the endpoint text up to the first occurrence of the value on the next
            // line, leaving only the address part.
            string ip = _cmdSock.LocalEndPoint.ToString();
            ip = ip.Substring(0, ip.IndexOf(global::N.a(-1498508079)));
            // If ports 1024 to 1030 are taken, the scan returns 1031. If every port fails, it
            // returns 65536, which is out of range, so the caller's Bind throws and falls back to
            // port 0.
            for (; port <= 65535 && !IsPortFree(ip, port); port++)
            {
            }

            return port;
        }

        /// <summary>
        /// Reports whether a test socket can bind to the address and port. The caller's fallback to
        /// port 0 covers a port taken between this probe and the real bind.
        /// </summary>
        private bool IsPortFree(string ip, int port)
        {
            try
            {
                Socket testSock = new Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp);
                IPEndPoint ep = new IPEndPoint(IPAddress.Parse(ip), port);
                // Any bind failure, such as the port being in use or a parse error on the address,
                // counts as not free.
                testSock.Bind(ep);
                testSock.Close();
                return true;
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// Closes the transfer socket but keeps the reference, so OpenTransferSock's Accept branch
        /// later fails on it and falls back to an active connect.
        /// </summary>
        private void CloseTransferSock()
        {
            if (_passiveSock != null)
            {
                try
                {
                    _passiveSock.Close();
                }
                catch
                {
                }
            }
        }

        /// <summary>
        /// Maps a client path to a real folder and a file name. It returns true when the item
        /// exists as a real file, a real folder or a virtual file of that folder. Callers that
        /// create targets treat a false result with a non-null RealFolder as "parent found, name
        /// not present yet".
        /// </summary>
        public bool GetRealFolderAndName(string Path, out string RealFolder, out string Name)
        {
            // The path is split at its last '/': "docs/a.txt" gives the parent "docs" and the name
            // "a.txt".
            int i = Path.LastIndexOf('/');
            RealFolder = null;
            Name = null;

            VirtualFolder vfLocal;
            // Only a separator after index 0 means there is a parent to look up; an unknown parent
            // returns false with RealFolder still null.
            if (i > 0)
            {
                vfLocal = FindVirtualFolder(Path.Substring(0, i));
                if (vfLocal == null)
                    return false;
                Name = Path.Substring(i + 1);
            }
            else
            {
                // A name without a parent part is resolved in the current folder.
                vfLocal = _currentVirtualFolder;
                Name = Path;
            }

            // A name with invalid file-name characters, or one made only of dots and spaces that
            // includes "..", is rejected before RealFolder is set, so callers see null.
            if (Name.IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) >= 0 || IsParentReference(Name))
                return false;

            // From here a false return leaves RealFolder set, which is how callers tell "missing
            // item" apart from "rejected path".
            RealFolder = vfLocal.RealPath;
            // A real file or a real directory of that name is accepted as it is.
            if (!File.Exists(RealFolder + System.IO.Path.DirectorySeparatorChar + Name))
            {
                if (!Directory.Exists(RealFolder + System.IO.Path.DirectorySeparatorChar + Name))
                {// not a file or folder in real folders, see if it is a virtual file
                    // A name absent from the real folder may still be a virtual file. Its backing
                    // file's folder and name then replace the outputs, so callers operate on the
                    // backing file.
                    VirtualFile vf = vfLocal.VirtualFiles[Name];
                    if (vf == null)
                        return false;

                    Name = System.IO.Path.GetFileName(vf.FullName);
                    RealFolder = System.IO.Path.GetDirectoryName(vf.FullName);
                }
            }

            return true;
        }

        private static bool IsParentReference(string segment)
        {
            // ".." or " .. " or "..." count as parent references. "a..b" does not, because
            // trimming spaces and dots leaves letters, and "." does not, because it has no "..".
            return segment.Contains("..") && segment.Trim(' ', '.').Length == 0;
        }

        /// <summary>
        /// Sends an existing file to the client, starting at the restart offset.
        /// </summary>
        private void OnRetrieveFileFromServer(string parms) 
        {
            string filePath;
            string RealFolder;
            string Name;
            // The folder is only passed to the GetFile event, resolved from the argument or else
            // the current folder.
            VirtualFolder vfLocal = FindVirtualFolder(parms);
            if (vfLocal == null)
                vfLocal = FindVirtualFolder(CurrentDirectory);

            // Unlike the store handlers, a retrieve requires the item to exist, so every false
            // result replies 550.
            if (!GetRealFolderAndName(parms, out RealFolder, out Name))
            {
                Reply(550);
                return;
            }

            filePath = RealFolder + Path.DirectorySeparatorChar + Name;
            
            FileInfo fi = new FileInfo(filePath);
            FileAttributes fileAttribute = fi.Attributes;

            bool Cancel = false;
            string CancelMessage = string.Empty;

            // Subscribers get the real path and can veto; a veto without a message replies 552.
            OnGetFile(filePath, ref Cancel, ref CancelMessage, vfLocal);

            if (Cancel)
            {
                if (CancelMessage != null && CancelMessage != string.Empty)
                    SendText(CancelMessage);
                else
                    Reply(552);

                return;
            }

            try
            {
                // ReadWrite sharing lets the file be sent while other processes still write to it.
                using (FileStream f = new FileStream(filePath, FileMode.Open, FileAccess.Read,FileShare.ReadWrite))
                {
                    // An offset of 1000 from a restart command makes the send begin at byte 1000.
                    // FinishTransfer clears it afterwards.
                    f.Seek(_restartPosition, SeekOrigin.Begin);
                    // The data connection comes before 150, so a failed connection goes to the
                    // catch without a 150 reply.
                    OpenTransferSock();
                    Reply(150);
                    SendFile(f, filePath);
                }
            }
            catch (Exception ex)
            {
                // Open, seek and connection errors are logged to standard error and reported with
                // the exception message between a fixed prefix and the terminator.
                Console.Error.WriteLine(ex.ToString());
                SendText(global::N.a(-1498508103) + ex.Message + global::N.a(-1498507302));
            }
        }

        /// <summary>
        /// Replies with the file's byte length after the same fixed prefix used by OnMdtm.
        /// </summary>
        private void OnFilesize(string parms) 
        {
            string filePath;
            string RealFolder;
            string Name;

            // Any failure to resolve an existing item gets 550.
            if (!GetRealFolderAndName(parms, out RealFolder, out Name))
            {
                Reply(550);
                return;
            }

            filePath = RealFolder + Path.DirectorySeparatorChar + Name;
            
            FileInfo fi;
            try
            {
                fi = new FileInfo(filePath);
                // FileInfo.Length throws for a folder or a vanished file, which the catch turns
                // into 550.
                SendText(global::N.a(-1498508126) + fi.Length.ToString() + global::N.a(-1498507302));
            }
            catch
            {
                Reply(550);
                return;
            }
        }

        /// <summary>
        /// Replies with the last-write time in UTC, built from its parts.
        /// </summary>
        private void OnMdtm(string parms)
        {
            string filePath;
            string RealFolder;
            string Name;
            
            if (!GetRealFolderAndName(parms, out RealFolder, out Name))
            {
                Reply(550);
                return;
            }

            filePath = RealFolder + Path.DirectorySeparatorChar + Name;
            
            FileInfo fi;
            try
            {
                fi = new FileInfo(filePath);
                // Year, month, day, hour, minute and second are concatenated with no separators,
                // each formatted with the format value given, between the shared reply prefix and
                // the terminator.
                SendText(global::N.a(-1498508126) +
                fi.LastWriteTime.ToUniversalTime().Year.ToString(global::N.a(-1498508457)) +
                fi.LastWriteTime.ToUniversalTime().Month.ToString(global::N.a(-1498507453)) +
                fi.LastWriteTime.ToUniversalTime().Day.ToString(global::N.a(-1498507453)) +
                fi.LastWriteTime.ToUniversalTime().Hour.ToString(global::N.a(-1498507453)) +
                fi.LastWriteTime.ToUniversalTime().Minute.ToString(global::N.a(-1498507453)) +
                fi.LastWriteTime.ToUniversalTime().Second.ToString(global::N.a(-1498507453)) + global::N.a(-1498507302));
            }
            catch
            {
                Reply(550);
                return;
            }
        }

        /// <summary>
        /// Copies a stream to the data socket through a ThrottledStream. It then replies 226 on
        /// completion, 552 on a client abort or 451 on an error, and always tears the data
        /// connection down.
        /// </summary>
        private void SendFile(Stream stream, string filePath)
        {
            // The wrapper starts with a limit argument of 0; a real limit is set below only when
            // one applies.
            using (ThrottledStream fs = new ThrottledStream(stream, 0))
            {
                int bwrote;
                Exception ex = null;

                // A null path marks a directory listing: it changes the reported state and
                // suppresses the transfer events.
                if (filePath == null)
                    SetState(States.GettingDirectoryListing);
                else
                    SetState(States.Sending);

                if (filePath != null)
                    OnTransferStarted(filePath, false);
                try
                {
                    // The transfer timeout is in seconds; the default of 60 gives 60000 ms.
                    if (_transferTimeout > 0)
                        _passiveSock.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.SendTimeout, _transferTimeout * 1000);

                    LingerOption lo = new LingerOption(true, 10);

                    _passiveSock.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.Linger, lo);

                    // The buffer size comes from the server for each transfer.
                    byte[] buffer = new byte[_server.BufferSize];
                    long totalWrote = 0;


                    // This flag is true exactly when a positive global download limit exists and
                    // this session has not disabled speed limits.
                    bool bandWidthUnlimited = false;
                    int bandWidthLimit = 0;

                    // The limit is given in kilobytes per second, so 64 becomes 65536 bytes per
                    // second.
                    if (_server.GlobalDownloadSpeedKiloBytes > 0)
                        bandWidthLimit = _server.GlobalDownloadSpeedKiloBytes * 1024;

                    if (bandWidthLimit > 0 && !_disableSpeedLimits)
                        bandWidthUnlimited = true;

                    if (bandWidthUnlimited)
                        fs.MaximumBytesPerSecond = bandWidthLimit;

                    int bytes;
                    // The loop ends when the source stream reads zero bytes.
                    while ((bytes = fs.Read(buffer, 0, buffer.Length)) > 0) 
                    {
                        // Send may accept fewer bytes than were read.
                        bwrote = _passiveSock.Send(buffer, 0, bytes, SocketFlags.None);

                        // The stream is moved back by the shortfall so that the unsent bytes are
                        // read again. Reading 8192 bytes and sending 5000 moves back by 3192.
                        if (bwrote < bytes) 
                        { 
                            fs.Position = fs.Position -
                                (bytes - bwrote);
                        }

                        // After each chunk the control socket is polled. If the line read equals
                        // the abort value, 552 is sent and the method returns; the finally block
                        // still closes everything.
                        string command = GetCommandAbort();
                        if (command != null && command == global::N.a(-1498507999)) 
                        {
                            Reply(552);
                            return;
                        }

                        // Counters are updated only after the abort check, so an aborted chunk is
                        // not counted.
                        _totalBytesSent += bwrote;
                        totalWrote += bwrote;
                        
                        // The size argument is the length of the wrapped stream; for a listing it
                        // is the full memory stream length.
                        OnProgress(totalWrote, fs.Length);
                    }		

                    // 226 goes out only after the whole stream has been sent.
                    Reply(226);
                }
                catch (Exception e) 
                {
                    ex = e;
                    Console.Error.WriteLine(ex.Message);
                    // Send timeouts and closed sockets, including AbortTransfer, end up here as
                    // 451.
                    Reply(451);
                }
                finally
                {
                    // You must close the stream here or the connection will remain open.
                    FinishTransfer(fs);

                    // Subscribers are told the transfer finished after the data socket is already
                    // closed, with the exception or null.
                    if (filePath != null)
                        OnTransferFinished(filePath, false, ex);
                    
                    SetState(States.Connected);
                }
            }

            // Closes the source stream explicitly, whatever disposing the wrapper did to it.
            stream.Close();
        }

        /// <summary>
        /// Checks without waiting whether the client sent a line on the control connection during a
        /// transfer. It returns that line, or null when none is ready or the peer closed.
        /// </summary>
        private string GetCommandAbort()
        {
            CmdBuilder cb = new CmdBuilder();

            byte[] buffer = new byte[128];
            // A one-microsecond poll keeps the transfer loop from blocking when no command has
            // arrived.
            if (_cmdSock.Poll(1, SelectMode.SelectRead))
            {
                int i = _cmdSock.Receive(buffer);
                // Chances are that if this is 0, that the client has been disconnected.
                if (i > 0)
                {
                    // Decodes with UTF-8, unlike GetNextCommandLine. Up to 128 bytes are read and
                    // only the first complete line is returned.
                    cb.Append(Encoding.UTF8.GetString(buffer, 0, i));
                    return cb.GetLine();
                }
            }

            return null;
        }
        
        /// <summary>
        /// Sends one fixed feature text.
        /// </summary>
        private void OnFeat() 
        {
            SendText(global::N.a(-1498508456));
        }
        
        /// <summary>
        /// Sends two fixed lines of text.
        /// </summary>
        private void OnSyst() 
        {
            SendText(global::N.a(-1498508431));
            SendText(global::N.a(-1498508448));
        }

        /// <summary>
        /// Stores an upload as a new file or replaces an existing one. It checks quota first and
        /// passes the quota information on to ReceiveFile.
        /// </summary>
        private void OnSendFileToServer(string parms)
        {
            string filePath;
            // The folder is only passed to PutFile, resolved from the argument or else the current
            // folder.
            VirtualFolder vfLocal = FindVirtualFolder(parms);
            if (vfLocal == null)
                vfLocal = FindVirtualFolder(CurrentDirectory);

            string RealFolder;
            string Name;
            // A missing target name is allowed because the file is about to be created; only a
            // rejected path or parent gets 550.
            if (!GetRealFolderAndName(parms, out RealFolder, out Name))
            {
                if (RealFolder == null)
                {
                    Reply(550);
                    return;
                }
            }

            filePath = RealFolder + Path.DirectorySeparatorChar + Name;

            bool Cancel = false;
            string CancelMessage = string.Empty;
            // Subscribers receive the real path and can veto; a veto without a message replies
            // 552.
            OnPutFile(filePath, ref Cancel, ref CancelMessage, vfLocal);
            
            if (Cancel)
            {
                if (CancelMessage != null && CancelMessage != string.Empty)
                    SendText(CancelMessage);
                else
                    Reply(552);

                return;
            }

            // Quota is looked up for the target's folder, before the file is opened or truncated.
            string directory = Path.GetDirectoryName(filePath);
            QuotaInfo quota;
            if (Environment.OSVersion.Platform == PlatformID.Unix)
            {
                quota = LinuxCuota.getQuota(LinuxCuota.getMountPoint(directory), Misc.getLnUser(directory));
            }
            else
            {
                string[] mp = Misc.getWinMpAndDrive(directory);
                quota = WindowsQuota.getQuota(directory, mp[0], mp[1]);
            }

            // A quota with no kilobytes left refuses the upload with 451 before anything is
            // created.
            if (quota.HasQuota && quota.AvailableKB <= 0)
            {
                Reply(451);
                return;
            }

            try
            {
                // FileMode.Create truncates an existing file, so a replaced file loses its old
                // content as soon as it is opened.
                using (FileStream f = new FileStream(filePath, FileMode.Create, FileAccess.Write, FileShare.ReadWrite))
                {
                    // On Unix the quota is re-read for the file itself once it exists. On Win32NT
                    // the path is passed to Misc.prepareWinPath. Other platforms keep the folder
                    // quota.
                    if (Environment.OSVersion.Platform == PlatformID.Unix)
                        quota = Misc.getLnFileQuota(filePath);
                    else if (Environment.OSVersion.Platform == PlatformID.Win32NT)
                        Misc.prepareWinPath(filePath);
                    // The data connection comes before 150; if it fails, the catch replies 550.
                    OpenTransferSock();
                    Reply(150);
                    ReceiveFile(f, filePath, quota);
                }
            }
            catch (Exception ex)
            {
                Console.Error.WriteLine(ex.ToString());
                Reply(550);
            }
        }

        /// <summary>
        /// Copies the data socket into the file until the client closes the data connection. It
        /// counts down the quota, watches for an abort line and always runs the finish steps.
        /// </summary>
        private void ReceiveFile(Stream stream, string filePath, QuotaInfo quota)
        {
            using (ThrottledStream fs = new ThrottledStream(stream, 0))
            {
                int bytes;
                // The remaining byte budget starts at the available kilobytes times 1024, e.g. 10
                // KB gives 10240. It is only consulted when the quota has a limit.
                ulong remaining = (ulong)(quota.AvailableKB * 1024L);
                SetState(States.Receiving);
                long totalRead;
                int bandWidthLimit;
                Exception ex = null;
                // The transfer started event fires before the quota check, so a refused upload
                // still raises both started and finished.
                OnTransferStarted(filePath, true);
                try
                {
                    // Zero kilobytes left refuses the upload with 451; the finally block still
                    // closes the data connection.
                    if (quota.HasQuota && quota.AvailableKB == 0)
                    {
                        Reply(451);
                        return;
                    }

                    // The timeout is applied as a receive timeout here, in seconds times 1000.
                    if (_transferTimeout > 0)
                        _passiveSock.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReceiveTimeout, _transferTimeout * 1000);

                    LingerOption lo = new LingerOption(true, 10);
                    _passiveSock.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.Linger, lo);

                    byte[] buffer = new byte[_server.BufferSize];
                    totalRead = 0;
                    bool bandWidthLimited = false;
                    bandWidthLimit = 0;

                    // Mirrors SendFile using the upload limit. For example, 128 KB gives 131072
                    // bytes per second unless this session disables limits.
                    if (_server.GlobalUploadSpeedKiloBytes > 0)
                        bandWidthLimit = _server.GlobalUploadSpeedKiloBytes * 1024;

                    if (bandWidthLimit > 0 && !_disableSpeedLimits)
                        bandWidthLimited = true;

                    if (bandWidthLimited)
                        fs.MaximumBytesPerSecond = bandWidthLimit;

                    // Zero bytes means the client closed the data connection, which marks the end
                    // of the upload.
                    while ((bytes = _passiveSock.Receive(buffer)) > 0)
                    {
                        // Each chunk is written before the quota test, so the chunk that reaches
                        // the limit is already in the file.
                        fs.Write(buffer, 0, bytes);

                        // With 10240 bytes left, two 4096-byte chunks leave 2048. A third chunk of
                        // 4096 meets the budget test and ends the transfer with 451.
                        if (quota.HasQuota)
                        {
                            if (remaining <= (ulong)bytes)
                            {
                                Reply(451);
                                return;
                            }

                            remaining -= (ulong)bytes;
                        }

                        // Same abort check as SendFile: a matching line sends 552 and the finally
                        // block tears down the connection.
                        string command = GetCommandAbort();
                        if (command != null && command == global::N.a(-1498507999))
                        {
                            Reply(552);
                            return;
                        }

                        totalRead += bytes;
                        _totalBytesReceived += bytes;

                        // The size argument is the length of the file as written so far; for an
                        // append it includes the old content.
                        OnProgress(totalRead, fs.Length);
                    }

                    // 226 is sent only after the client has closed its side and every chunk has
                    // been written.
                    Reply(226);
                }
                catch (Exception e)
                {
                    ex = e;
                    Console.Error.WriteLine(e.ToString());
                    Reply(451);
                }
                finally
                {
                    // Unlike SendFile, subscribers are told before the data socket is closed.
                    OnTransferFinished(filePath, true, ex);
                    FinishTransfer(fs);
                    SetState(States.Connected);
                }
            }

            stream.Close();
        }

        /// <summary>
        /// Ends a transfer: flushes and closes the stream, shuts down and closes the data socket,
        /// clears it and resets the restart offset. Each step is guarded so that one failure does
        /// not skip the rest.
        /// </summary>
        private void FinishTransfer(Stream stream)
        {
            try
            {
                // Flushing first puts buffered upload data into the file before the close.
                stream.Flush();
            }
            catch
            {
            }
            try
            {
                stream.Close();
            }
            catch
            {
            }
            try
            {
                stream.Close();
            }
            catch
            {
            }
            // Shutting down the send side lets the client see the end of the data before the
            // socket closes.
            try
            {
                _passiveSock.Shutdown(SocketShutdown.Send);
            }
            catch
            {
            }
            try
            {
                _passiveSock.Close();
            }
            catch
            {
            }

            // With the field null, the next OpenTransferSock connects actively unless a new
            // passive command sets up a listener.
            _passiveSock = null;
            // The restart offset applies to one transfer only, whatever that transfer was.
            _restartPosition = 0;
        }

        /// <summary>
        /// Records the client's data address and port for active transfers. The comma-separated
        /// argument holds four address fields followed by the high and low bytes of the port.
        /// </summary>
        private void OnPort(string parms) 
        {
            // Any pending listener is closed, so the next transfer connects out instead of
            // accepting.
            CloseTransferSock();

            try
            {
                // Too few fields or an unparsable address throws and ends in 501.
                string[] parts = parms.Split(new char[] {','});

                IPAddress address = IPAddress.Parse(parts[0]+ global::N.a(-1498508071) + parts[1] + global::N.a(-1498508071) + parts[2] + global::N.a(-1498508071) + parts[3]);
                // An IPv4-mapped IPv6 peer address is reduced to plain IPv4 before the comparison
                // below.
                IPAddress client = RemoteEndPoint.Address;
                // Data connections go only to the client of this control connection.
                if (!address.Equals(client.IsIPv4MappedToIPv6 ? client.MapToIPv4() : client))
                {
                    SendText((string)_server.ReplyStrings[501]);
                    return;
                }

                // The address is stored only after it matched the control connection's peer.
                _passiveAddress = address;
                // The last two fields form the port as high and low byte: "19,137" gives 19 × 256
                // + 137 = 5001.
                _passivePort = (Convert.ToInt32(parts[4]) << 8 ) + Convert.ToInt32(parts[5]);
                // A fixed success text is sent rather than a table reply.
                SendText(global::N.a(-1498508095));
            }
            catch
            {
                SendText((string)_server.ReplyStrings[501]);
            }
        }

        /// <summary>
        /// Opens an IPv4 listener on the server's local address within the passive port range. It
        /// then replies 227 with the advertised address and the port split into two bytes.
        /// </summary>
        private void OnPassive() 
        {
            int port;
            
            // The generator is seeded by time, and its values choose retry ports after the first
            // one fails.
            Random r = new Random();

            CloseTransferSock();
            // The previous transfer socket is closed first, and the new one replaces it in the
            // field.
            _passiveSock = new Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp);
            port = _server.PassivePortStart;

            for (;;)
            {
                int failedPort = port;
                try
                {
                    // The first attempt uses PassivePortStart. Each failure picks a random port
                    // from the start up to, but not including, PassivePortEnd, and retries until a
                    // bind succeeds.
                    _passiveSock.Bind(new IPEndPoint(_server.LocalEndPoint.Address, port));
                    break;
                }
                catch (Exception ex)
                {

                    port = r.Next(_server.PassivePortStart, _server.PassivePortEnd);

                    if (port > _server.PassivePortEnd)
                    {
                        Console.Error.WriteLine(global::N.a(-1498508036), _server.PassivePortStart, _server.PassivePortEnd, _server.LocalEndPoint.Address.ToString(), failedPort);
                        Console.Error.WriteLine(ex.ToString());
                        port = 0;
                    }

                    // A 20 ms pause separates retries.
                    Thread.Sleep(20);
                }//wait for the ITB to clear out the existing port binding
                try
                {
                    if (Environment.OSVersion.Platform == PlatformID.Win32NT)
                    {
                        timer1.Stop();
                        timer1.Enabled = true;
                        timer1.Start();
                        timer1.AutoReset = false;
                    }
                }
                catch
                {
                }
            }

            // Linger is set twice; the second setting, enabled with 10 seconds, is the one that
            // stays in force.
            _passiveSock.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.Linger, new LingerOption(false, 3));

            LingerOption lo = new LingerOption(true, 10);
            _passiveSock.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.Linger, lo);

            // The backlog of 1 reflects that OpenTransferSock accepts a single data connection.
            _passiveSock.Listen(1);
            string ip;
            // The advertised address is the configured PassiveIpAddress, or else the local address
            // of the control connection, cut before the value on the next line.
            if (string.IsNullOrEmpty(_server.PassiveIpAddress))
            {
                ip = _cmdSock.LocalEndPoint.ToString();
                ip = ip.Substring(0, ip.IndexOf(global::N.a(-1498508079)));
            }
            else
            {
                ip = _server.PassiveIpAddress;
            }

            // The port part of the listener's endpoint text is appended, giving an address and a
            // port that are then split on ':'.
            ip = ip + _passiveSock.LocalEndPoint.ToString().Substring(_passiveSock.LocalEndPoint.ToString().IndexOf(global::N.a(-1498508079)));

            // The address dots become commas, as the reply's six-field form needs.
            string[] parts = ip.Split(new char[] { ':' });
            
            string ipdata = parts[0].Replace('.', ',');
            // The port is sent as two bytes: 50000 gives 50000 >> 8 = 195 and 50000 & 255 = 80,
            // since 195 × 256 + 80 = 50000.
            int p1 = Convert.ToInt32(parts[1]);
            int p2 = (p1 >> 8) & 0xff;
            int p3 = (p1 & 0xff);

            // The 227 reply text from the server's table is formatted with the six comma-separated
            // fields.
            SendText(String.Format((string)_server.ReplyStrings[227], ipdata + global::N.a(-1498508111) + p2.ToString() + global::N.a(-1498508111) + p3.ToString()));
        }

        /// <summary>
        /// Opens a listener like OnPassive but in the server endpoint's address family. It replies
        /// 229 with the port alone, so no address is advertised.
        /// </summary>
        private void OnPassiveExtended() 
        {


            CloseTransferSock();
            // Using the server's address family lets this listener work on IPv6 as well as IPv4
            // endpoints.
            _passiveSock = new Socket(_server.LocalEndPoint.AddressFamily, SocketType.Stream, ProtocolType.Tcp);
            int port = _server.PassivePortStart;

            for (;;)
            {
                int failedPort = port;
                try
                {
                    _passiveSock.Bind(new IPEndPoint(_server.LocalEndPoint.Address, port));
                    break;
                }
                catch (Exception ex)
                {

                    // Each failed bind moves the port up by 1 to 4. For example, a busy 50000 can
                    // be followed by 50003.
                    var random = new Random(DateTime.Now.Second);
                    port += random.Next(1, 5);

                    // Past the end of the range the failure is logged and port 0 is tried, letting
                    // the system choose.
                    if (port > _server.PassivePortEnd)
                    {
                        Console.Error.WriteLine(global::N.a(-1498508036), _server.PassivePortStart, _server.PassivePortEnd, _server.LocalEndPoint.Address.ToString(), failedPort);
                        Console.Error.WriteLine(ex.ToString());
                        port = 0;
                    }

                    Thread.Sleep(20);
                }//wait for the ITB to clear out the existing port binding
                try
                {
                    if (Environment.OSVersion.Platform == PlatformID.Win32NT)
                    {
                        timer1.Stop();
                        timer1.Enabled = true;
                        timer1.Start();
                        timer1.AutoReset = false;
                    }

                }
                catch
                {
                }
            }

            _passiveSock.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.Linger, new LingerOption(false, 3));

            LingerOption lo = new LingerOption(true, 10);
            _passiveSock.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.Linger, lo);
            _passiveSock.Listen(1);            
            // The reported port is the value held in port when the bind succeeded.
            SendText(String.Format((string)_server.ReplyStrings[229], port.ToString()));
        }

        /// <summary>
        /// Reports the current virtual path, not the real path, in the 257 reply.
        /// </summary>
        private void OnPwd() 
        {
            SendText(String.Format((string)_server.ReplyStrings[257], _currentVirtualFolder.VirtualPath));
        }

        /// <summary>
        /// Ignored.
        /// </summary>
        private void OnExtendedPortAddress()
        {

        }

        /// <summary>
        /// Deletes an existing file after the DeleteFile veto.
        /// </summary>
        private void OnDeleteFileFromServer(string parms)
        {
            string filePath;
            VirtualFolder vfLocal = FindVirtualFolder(parms);
            if (vfLocal == null)
                vfLocal = FindVirtualFolder(CurrentDirectory);

            string RealFolder;
            string Name;
            // The target must exist; any failure to resolve it replies 550.
            if (!GetRealFolderAndName(parms, out RealFolder, out Name))
            {
                Reply(550);
                return;
            }

            filePath = RealFolder + Path.DirectorySeparatorChar + Name;
            bool Cancel = false;
            string CancelMessage = string.Empty;
            // Subscribers receive the real path; a veto without a message replies 552.
            OnDeleteFile(filePath, ref Cancel, ref CancelMessage, vfLocal);

            if (Cancel)
            {
                if (CancelMessage != null && CancelMessage != string.Empty)
                    SendText(CancelMessage);
                else
                    Reply(552);

                return;
            }

            try
            {
                // 250 is sent only after the delete succeeds. Any exception is reported with its
                // message through the two-argument Reply.
                File.Delete(filePath);
                Reply(250);
            }
            catch (Exception ex)
            {
                Reply(550, ex.Message);
            }
        }

        /// <summary>
        /// Creates a folder from a relative or absolute client path. It rejects parent references,
        /// checks quota, and on Unix removes the new folder again when the quota is exhausted.
        /// </summary>
        private void OnXmkd(string parms)
        {
            string path = string.Empty;
            // Every segment, split on either slash, is checked, so "a/../b" is refused with 550
            // before any path is built.
            foreach (string segment in parms.Split('/', '\\'))
            {
                if (IsParentReference(segment))
                {
                    Reply(550);
                    return;
                }
            }

            try
            {
                // A relative argument is joined onto the current folder's FullName, adding the
                // separator only when FullName does not already end with it.
                if (parms.Substring(0, 1) != global::N.a(-1498507315))
                {
                    path = _currentVirtualFolder.FullName;
                    if (path.Substring(path.Length - 1) == global::N.a(-1498507315))
                        path += parms;
                    else
                        path = path + global::N.a(-1498507315) + parms;

                    // Outside the root, a leading copy of the current virtual path is removed from
                    // the joined path.
                    if (!_currentVirtualFolder.VirtualPath.Equals(global::N.a(-1498507315)) & path.IndexOf(_currentVirtualFolder.VirtualPath) == 0)
                        path = path.Replace(_currentVirtualFolder.VirtualPath, string.Empty);
                }
                else
                {
                    // An absolute argument is split at the first separator after index 0: "/a/b"
                    // gives the folder "/a" and the name "b".
                    string folderPart = parms.Substring(0, parms.IndexOf(global::N.a(-1498507315), 1));
                    string namePart = parms.Substring(parms.IndexOf(global::N.a(-1498507315), 1) + 1);
                    // An unknown parent folder makes FullName throw, which the catch turns into
                    // 550.
                    path = FindVirtualFolder(folderPart).FullName;
                    if (path.Substring(path.Length - 1) != global::N.a(-1498508181) && path.Substring(path.Length - 1) != global::N.a(-1498507315))
                        path = path + Path.DirectorySeparatorChar.ToString();

                    path += namePart;
                }

                // These four replacements turn each separator variant into the platform separator.
                path = path.Replace(global::N.a(-1498508167), Path.DirectorySeparatorChar.ToString());
                path = path.Replace(global::N.a(-1498508269), Path.DirectorySeparatorChar.ToString());
                path = path.Replace(global::N.a(-1498507315), Path.DirectorySeparatorChar.ToString());
                path = path.Replace(global::N.a(-1498508181), Path.DirectorySeparatorChar.ToString());
            }
            catch
            {
                Reply(550);
                return;
            }

            // The folder is only passed to MakeDir, resolved from the argument or else the current
            // folder.
            VirtualFolder vfLocal = FindVirtualFolder(parms);
            if (vfLocal == null)
                vfLocal = FindVirtualFolder(CurrentDirectory);

            bool Cancel = false;
            string CancelMessage = string.Empty;
            // Subscribers receive the real path being created; a veto without a message replies
            // 500.
            OnMakeDir(path, ref Cancel, ref CancelMessage, vfLocal);

            if (Cancel)
            {
                if (CancelMessage != null && CancelMessage != string.Empty)
                    SendText(CancelMessage);
                else
                    Reply(500);

                return;
            }

            try
            {
                // Quota is checked on the parent of the new folder; no space left refuses with
                // 451.
                string parentDir = Path.GetDirectoryName(path);
                QuotaInfo quota;
                if (Environment.OSVersion.Platform == PlatformID.Unix)
                {
                    quota = LinuxCuota.getQuota(LinuxCuota.getMountPoint(parentDir), Misc.getLnUser(parentDir));
                }
                else
                {
                    string[] mp = Misc.getWinMpAndDrive(parentDir);
                    quota = WindowsQuota.getQuota(parentDir, mp[0], mp[1]);
                }

                if (quota.HasQuota && quota.AvailableKB <= 0)
                {
                    Reply(451);
                    return;
                }

                // CreateDirectory also creates any missing intermediate folders and does not fail
                // if the folder already exists.
                Directory.CreateDirectory(path);
                if (Environment.OSVersion.Platform == PlatformID.Unix)
                {
                    // On Unix the quota is read again for the new folder. Zero kilobytes left
                    // removes the folder and replies 451.
                    QuotaInfo newQuota = Misc.getLnQuota(path, false);
                    if (newQuota.HasQuota && newQuota.AvailableKB == 0)
                    {
                        Directory.Delete(path);
                        Reply(451);
                        return;
                    }
                }
                else if (Environment.OSVersion.Platform == PlatformID.Win32NT)
                {
                    Misc.prepareWinPath(path);
                }

                // Success replies 200 rather than a 257 path reply.
                Reply(200);
            }
            catch
            {
                Reply(550);
            }
        }

        /// <summary>
        /// Removes an existing folder after the RemoveDir veto; a veto without a message replies
        /// 552.
        /// </summary>
        private void OnRemoveDirectoryFromServer(string parms)
        {
            VirtualFolder vfLocal = FindVirtualFolder(parms);
            if (vfLocal == null)
                vfLocal = FindVirtualFolder(CurrentDirectory);

            string filePath;
            string RealFolder;
            string Name;
            if (!GetRealFolderAndName(parms, out RealFolder, out Name))
            {
                Reply(550);
                return;
            }

            filePath = RealFolder + Path.DirectorySeparatorChar + Name;
            bool Cancel = false;
            string CancelMessage = string.Empty;
            OnRemoveDir(filePath, ref Cancel, ref CancelMessage, vfLocal);

            if (Cancel)
            {
                if (CancelMessage != null && CancelMessage != string.Empty)
                    SendText(CancelMessage);
                else
                    Reply(552);

                return;
            }

            try
            {
                // Directory.Delete without the recursive flag fails on a non-empty folder, and
                // that failure is reported as 550 with the exception message.
                Directory.Delete(filePath);
                Reply(200);
            }
            catch (Exception ex)
            {
                Reply(550, ex.Message);
            }
        }

        /// <summary>
        /// Stores a byte offset for the next retrieve; the argument must parse as a 64-bit integer
        /// or the reply is 500.
        /// </summary>
        private void OnRestart(string parms)
        {
            try
            {
                // For example "1000" stores 1000 and replies 350; FinishTransfer sets the offset
                // back to 0 after the next transfer.
                _restartPosition = Convert.ToInt64(parms);
                Reply(350);
            }
            catch
            {
                Reply(500);
                return;
            }
        }

        /// <summary>
        /// Starts a two-step rename. The source name is stored unchecked and validated only when
        /// the rename-to command arrives.
        /// </summary>
        private void OnRenameFileOrDirectory(string parms) 
        {
            _renameFilenameNew = string.Empty;

            // A non-empty value makes OnCommand accept only the rename-to verb next.
            _renameFilename = parms;

            Reply(350);
        }

        /// <summary>
        /// Completes a rename with the stored source and the new name. The source must exist, while
        /// the target only needs a resolvable folder.
        /// </summary>
        private void OnRenameTo(string parms)
        {
            // Without a pending source the command replies 500.
            if (_renameFilename == string.Empty)
            {
                Reply(500);
                return;
            }

            _renameFilenameNew = parms;
            string path;
            // The folder is only passed to RenameFile, resolved from the new name or else the
            // current folder.
            VirtualFolder vfLocal = FindVirtualFolder(parms);
            if (vfLocal == null)
                vfLocal = FindVirtualFolder(CurrentDirectory);

            string RealFolder;
            string Name;
            // A source that cannot be resolved to an existing item clears both names and replies
            // 550.
            if (!GetRealFolderAndName(_renameFilename, out RealFolder, out Name))
            {
                _renameFilename = string.Empty;
                _renameFilenameNew = string.Empty;
                Reply(550);
                return;
            }

            path = RealFolder + Path.DirectorySeparatorChar + Name;
            string RealFolderNew;
            string NameNew;
            // A target that does not exist yet is the normal case here; only a rejected path or
            // parent gets 550.
            if (!GetRealFolderAndName(_renameFilenameNew, out RealFolderNew, out NameNew))
            {
                if (RealFolderNew == null)
                {
                    Reply(550);
                    _renameFilename = string.Empty;
                    _renameFilenameNew = string.Empty;
                    return;
                }
            }

            string pathNew = RealFolderNew + Path.DirectorySeparatorChar + NameNew;
            bool Cancel = false;
            string CancelMessage = string.Empty;
            // Subscribers receive both real paths and can veto; a veto without a message replies
            // 552.
            OnRenameFile(path, pathNew, ref Cancel, ref CancelMessage, vfLocal);

            if (Cancel)
            {
                if (CancelMessage != null && CancelMessage != string.Empty)
                    SendText(CancelMessage);
                else
                    Reply(552);

                return;
            }

            try
            {
                // A real file is moved as a file; anything else is moved as a folder.
                if (File.Exists(path))
                    File.Move(path, pathNew);
                else
                    Directory.Move(path, pathNew);

                Reply(200);
            }
            catch (Exception ex)
            {
                Reply(500, ex.Message);
            }
            finally
            {
                // The names are cleared after an attempted move, whether it succeeded or threw.
                _renameFilename = string.Empty;
                _renameFilenameNew = string.Empty;
            }
        }

        /// <summary>
        /// Ignored.
        /// </summary>
        /// <param name="parms"></param>
        private void OnSiteHelp(string parms) 
        {
            // Replies 200 and ignores the argument.
            Reply(200);
        }

        /// <summary>
        /// Passes the argument to the SiteCommand event. The reply is 200 unless a subscriber
        /// cancels, in which case the cancel message or 500 is sent.
        /// </summary>
        private void OnSite(string parms) 
        {
            bool Cancel = false;
            string CancelMessage = string.Empty;
            OnSiteCommand(parms, ref Cancel, ref CancelMessage);
            if (Cancel)
            {
                if (CancelMessage != null && CancelMessage != string.Empty)
                    SendText(CancelMessage);
                else
                    Reply(500);

                return;
            }

            Reply(200);
        }

        /// <summary>
        /// Ignored.
        /// </summary>
        /// <param name="parms"></param>
        private void OnSndBuf(string parms)
        {
            // Replies 200 and changes no socket buffer.
            Reply(200);
        }

        /// <summary>
        /// Ignored.
        /// </summary>
        /// <param name="parms"></param>
        private void OnRcvBuf(string parms)
        {
            Reply(200);
        }

        /// <summary>
        /// Returns the current directory of this session.
        /// </summary>
        /// <seealso cref="RootDirectory"/>
        public string CurrentDirectory
        {
            // _currentVirtualFolder is null until login, so reading this before a successful login
            // throws.
            get { return _currentVirtualFolder.VirtualPath; }
        }

        /// <summary>
        /// A <see cref="System.Collections.Hashtable">Hashtable</see> that can be used to store arbitrary data.
        /// You can store anything you want in this hastable, assuming that you DataBind it before the thread
        /// dies and you need it again.
        /// </summary>
        public Hashtable ExtendedProperties 
        {
            // The setter replaces the whole table; Clone copies the table that is current at that
            // moment.
            get { return _extendedProperties; }
            set { _extendedProperties = value; }
        }

        /// <summary>
        /// Gets or sets the idle timeout for this session.
        /// If no commands are received for the specified timeout period, the server terminates the session.
        /// </summary>
        public int IdleTimeout 
        {
            // Seconds. The new value applies from the next line read, since GetNextCommandLine
            // sets the socket timeout each time.
            get { return m_IdleTimeout; }
            set { m_IdleTimeout = value; }
        }

        /// <summary>
        /// Gets or sets whether bandwidth limiting is disabled for this session.
        /// </summary>
        public bool DisableSpeedLimits
        {
            // Checked at the start of each transfer, together with the server's global limits.
            get { return _disableSpeedLimits; }
            set { _disableSpeedLimits = value; }
        }

        /// <summary>
        /// Returns the name the client specified when logging in.
        /// </summary>
        public string LogonName 
        {
            get { return _sessionLogon; }
        }

        /// <summary>
        /// Returns the password the client specified when logging in.
        /// </summary>
        public string LogonPassword 
        {
            // Holds the text after the password prefix, exactly as the client sent it.
            get { return _sessionPass; }
        }

        /// <summary>
        /// Returns the remote IP address and port of this session.
        /// </summary>
        public IPEndPoint RemoteEndPoint 
        {
            get 
            {
                // After Kill or the end of the session the socket is null, and a zero endpoint is
                // returned instead of throwing.
                if (_cmdSock != null)
                    return (IPEndPoint)_cmdSock.RemoteEndPoint;
                else
                    return new IPEndPoint(0, 0);
            }
        }
        
        /// <summary>
        /// Not implemented. Gets or sets whether this session resolves UNIX style links (named 
        /// streams actually) to their target.
        /// </summary>
        public bool ResolveLinks
        {
            // Stored and copied by Clone; nothing in the transfer or listing code reads it.
            get { return _resolveLinks; }
            set { _resolveLinks = value; }
        }

        /// <summary>
        /// Gets or sets the physical directory in which this session starts out.
        /// </summary>
        /// <remarks>
        /// Note that setting this changes the root directory <b>in the .NET FTP server only</b>.
        /// It does not actually modify any thing in the file system.
        /// </remarks>
        public string RootDirectory 
        {
            // Returns the real path behind the root virtual folder.
            get { return _rootFolder.RealPath; }
            // The setter builds a new root object. A session already inside a folder keeps its
            // current folder, and the new root applies to later lookups and to the next login.
            set { _rootFolder = new VirtualFolder(global::N.a(-1498507315), value); }
        }

        /// <summary>
        /// Returns the current state (status) of this session.
        /// </summary>
        public States State
        {
            get { return _state; }
        }

        /// <summary>
        /// Gets the total number of bytes this session has received.
        /// </summary>
        public long TotalBytesReceived 
        {
            // Counts only bytes received in upload loops, not control traffic.
            get { return _totalBytesReceived; }
        }
        
        /// <summary>
        /// Gets the total number of bytes sent by this session.
        /// </summary>
        public long TotalBytesSent 
        {
            get { return _totalBytesSent; }
        }

        /// <summary>
        /// Gets or sets the transfer timeout for the session.
        /// </summary>
        public int TransferTimeout 
        {
            // Seconds. Zero or less leaves the data socket's timeouts unset.
            get { return _transferTimeout; }
            set { _transferTimeout = value; }
        }

        /// <summary>
        /// The current state of this session.
        /// </summary>
        public enum States 
        {
            /// <summary>
            /// The session is in a disconnected state.
            /// </summary>
            Disconnected,

            /// <summary>
            /// The socket is currently connecting.
            /// </summary>
            Connecting,

            /// <summary>
            /// The session is currently connected.
            /// </summary>
            Connected,

            /// <summary>
            /// The server is currently sending a file.
            /// </summary>
            Sending,

            /// <summary>
            /// The server is currently receiving a file.
            /// </summary>
            Receiving,

            /// <summary>
            /// Self explanatory.
            /// </summary>
            GettingDirectoryListing
        };
        public override int GetHashCode()
        {
            // Combines the logon name, a separator value and the remote endpoint text. The hash
            // changes once the name is set and again when the control socket is released, because
            // RemoteEndPoint then reports a zero endpoint.
            return (this._sessionLogon + global::N.a(-1498507310) + this.RemoteEndPoint.ToString()).GetHashCode();
        }

        /// <summary>
        /// Gets or sets a collection of <see cref="Helper.VirtualFolder">VirtualFolders</see>. 
        /// </summary>
        public VirtualFolders VirtualFolders 
        {
            // The setter replaces the collection consulted by DirExists and by root listings.
            get { return _virtualFolders; }
            set { _virtualFolders = value; }
        }

        /// <summary>
        /// Occurs when a client has changed the current directory of the session.
        /// </summary>
        public event ChangeDirDelegate ChangeDir;
        /// <summary>
        /// The session's own subscribers take precedence. Only when there are none does the server
        /// raise its event with this session and the same ref arguments.
        /// </summary>
        internal void OnChangeDir(string CurrentDir, string NewDir, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder)
        {
            if (ChangeDir != null)
            {
                ChangeDir(CurrentDir, NewDir, ref Cancel, ref CancelMessage, virtualFolder);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseChangeDirEvent(this, CurrentDir, NewDir, ref Cancel, ref CancelMessage, virtualFolder);
            }
        }

        /// <summary>
        /// Occurs just before any command is processed by the server.
        /// </summary>

        /// <remarks>
        /// You can cancel the processing of the command by setting <b>Cancel</b> to <b>true</b>.
        /// You can return an optional message using the <b>CancelMessage</b> property.
        /// </remarks>
        public event ClientCommandDelegate ClientCommand;
        /// <summary>
        /// Same precedence; the server's handler sees the verb and parameters after they were split
        /// at the first space.
        /// </summary>
        internal void OnClientCommand(string Command, string Parameters, ref bool Cancel, ref string CancelMessage)
        {
            if (ClientCommand != null)
            {
                ClientCommand(Command, Parameters, ref Cancel, ref CancelMessage);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseClientCommandEvent(this, Command, Parameters, ref Cancel, ref CancelMessage);
            }
        }

        /// <summary>
        /// Occurs when a client attempts to login.
        /// </summary>
        /// <remarks>
        /// You can cancel the login attempt by setting the <b>Cancel</b> property to <b>true</b>.
        /// You can return an optional reply message by setting the <b>ReplyMessage</b> property.
        /// If you do not return a reply message, the server will return reply 230.
        /// </remarks>
        public event ClientLoginDelegate ClientLogin;
        /// <summary>
        /// Same precedence; Cancel and ReplyMessage come back through the ref arguments to
        /// OnLogonPassword.
        /// </summary>
        internal void OnClientLogin(ref bool Cancel, ref string ReplyMessage)
        {
            if (ClientLogin != null)
            {
                ClientLogin(ref Cancel, ref ReplyMessage);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseClientLoginEvent(this, ref Cancel, ref ReplyMessage);
            }
        }

        /// <summary>
        /// Occurs when a disconnection is detected for this session.
        /// </summary>
        public event ClientLogoutDelegate ClientLogout;
        /// <summary>
        /// Called once from the end of CommandThreadProc on both the normal and the error path.
        /// </summary>
        internal void OnClientLogout()
        {
            if (ClientLogout != null)
            {
                ClientLogout();
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseClientLogoutEvent(this);
            }
        }

        /// <summary>
        /// Debug output from the server.
        /// </summary>
        public event DebugDelegate Debug;
        /// <summary>
        /// Called for every received line and every sent reply, so subscribers see the full
        /// conversation.
        /// </summary>
        internal void OnDebug(string Message)
        {
            if (Debug != null)
            {
                Debug(Message);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseDebugEvent(this, Message);
            }
        }
        /// <summary>
        /// Occurs after the server has verified a client's login, but before a DELE (Delete) command is processed.
        /// </summary>
        /// <remarks>
        /// You can cancel the delete attempt by setting the <b>Cancel</b> property to <b>true</b>.
        /// You can return an optional reply message by setting the <b>ReplyMessage</b> property.
        /// If you do not return a reply message, the server will return a generic error.
        /// </remarks>
        public event DeleteFileDelegate DeleteFile;
        internal void OnDeleteFile(string Filename, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder)
        {
            if (DeleteFile != null)
            {
                DeleteFile(Filename, ref Cancel, ref CancelMessage, virtualFolder);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseDeleteFileEvent(this, Filename, ref Cancel, ref CancelMessage, virtualFolder);
            }
        }

        /// <summary>
        /// Occurs when a directory item is returned to the client.
        /// </summary>
        public event DirItemDelegate DirItem;
        /// <summary>
        /// The subscriber's change to Item comes back through the ref argument; a blank value hides
        /// the entry.
        /// </summary>
        internal void OnDirItem(ref string Item, VirtualFolder virtualFolder)
        {
            if (DirItem != null)
            {
                DirItem(ref Item, virtualFolder);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseDirItemEvent(this, ref Item, virtualFolder);
            }
        }

        /// <summary>
        /// Occurs after the server has verified a client's login, but before a RETR (Retrieve) command is processed.
        /// </summary>
        /// <remarks>
        /// You can cancel the retrieve attempt by setting the <b>Cancel</b> property to <b>true</b>.
        /// You can return an optional reply message by setting the <b>ReplyMessage</b> property.
        /// If you do not return a reply message, the server will return a generic error.
        /// </remarks>
        public event GetFileDelegate GetFile;
        internal void OnGetFile(string Filename, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder)
        {
            if (GetFile != null)
            {
                GetFile(Filename, ref Cancel, ref CancelMessage, virtualFolder);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseGetFileEvent(this, Filename, ref Cancel, ref CancelMessage, virtualFolder);
            }
        }

        /// <summary>
        /// Occurs when an unknown or unsupported command is received by the server.
        /// </summary>
        /// <remarks>
        /// You can cancel the command by setting the <b>Cancel</b> property
        /// to <b>true</b>.  You can return an error message by setting the
        /// <b>CancelMessage</b> property.
        /// </remarks>
        public event UnrecognizedCommandDelegate UnrecognizedCommand;
        internal void OnUnrecognizedCommand(string Command, ref bool Cancel, ref string CancelMessage)
        {
            if (UnrecognizedCommand != null)
            {
                UnrecognizedCommand(Command, ref Cancel, ref CancelMessage);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseUnrecognizedCommandEvent(this, Command, ref Cancel, ref CancelMessage);
            }
        }

        /// <summary>
        /// Occurs after the server has verified a client's login, but before a MKD (Make Directory) command is processed.
        /// </summary>
        /// <remarks>
        /// You can cancel the make directory attempt by setting the <b>Cancel</b> property to <b>true</b>.
        /// You can return an optional reply message by setting the <b>ReplyMessage</b> property.
        /// If you do not return a reply message, the server will return a generic error.
        /// </remarks>
        public event MakeDirDelegate MakeDir;
        internal void OnMakeDir(string Dirname, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder)
        {
            if (MakeDir != null)
            {
                MakeDir(Dirname, ref Cancel, ref CancelMessage, virtualFolder);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseMakeDirEvent(this, Dirname, ref Cancel, ref CancelMessage, virtualFolder);
            }
        }

        /// <summary>
        /// Occurs as a data transfer is progressing with the number of bytes transferred.
        /// </summary>
        /// <remarks>
        /// The number of bytes in the transfer, expressed as a <b>Int64</b>.
        /// The total size of the transfer, expressed as a <b>Int64</b>.
        /// </remarks>
        public event ProgressDelegate Progress;
        /// <summary>
        /// Called after every chunk of a transfer, so subscribers run on the command thread between
        /// socket reads or writes.
        /// </summary>
        internal void OnProgress(long BytesTransferred, long TransferSize)
        {
            if (Progress != null)
            {
                Progress(BytesTransferred, TransferSize);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseProgressEvent(this, BytesTransferred, TransferSize);
            }
        }

        /// <summary>
        /// Occurs after the server has verified a client's login, but before a APPE(Append) or STOR (Store) command is processed.
        /// </summary>
        /// <remarks>
        /// You can cancel the store attempt by setting the <b>Cancel</b> property to <b>true</b>.
        /// You can return an optional reply message by setting the <b>ReplyMessage</b> property.
        /// If you do not return a reply message, the server will return a generic error.
        /// </remarks>
        public event PutFileDelegate PutFile;
        /// <summary>
        /// Used by both the append and the store handlers, with the real target path.
        /// </summary>
        internal void OnPutFile(string Filename, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder)
        {
            if (PutFile != null)
            {
                PutFile(Filename, ref Cancel, ref CancelMessage, virtualFolder);
            }
            else
            {// Pass it to the FtpServer
                _server.RaisePutFileEvent(this, Filename, ref Cancel, ref CancelMessage, virtualFolder);
            }
        }

        /// <summary>
        /// Occurs after the server has verified a client's login, but before a RMD (Remove Directory) command is processed.
        /// </summary>
        /// <remarks>
        /// You can cancel the remove directory attempt by setting the <b>Cancel</b> property to <b>true</b>.
        /// You can return an optional reply message by setting the <b>ReplyMessage</b> property.
        /// If you do not return a reply message, the server will return a generic error.
        /// </remarks>
        public event RemoveDirDelegate RemoveDir;
        internal void OnRemoveDir(string Dirname, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder)
        {
            if (RemoveDir != null)
            {
                RemoveDir(Dirname, ref Cancel, ref CancelMessage, virtualFolder);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseRemoveDirEvent(this, Dirname, ref Cancel, ref CancelMessage, virtualFolder);
            }
        }

        /// <summary>
        /// Occurs after the server has verified a rename request and received the new file name but before the file or directory is actually renamed.
        /// </summary>
        /// <remarks>
        /// You can cancel the rename attempt by setting the <b>Cancel</b> property to <b>true</b>.
        /// You can return an optional reply message by setting the <b>ReplyMessage</b> property.
        /// If you do not return a reply message, the server will return a generic error.
        /// </remarks>
        public event RenameFileDelegate RenameFile;
        internal void OnRenameFile(string CurrentName, string NewName, ref bool Cancel, ref string CancelMessage, VirtualFolder virtualFolder)
        {
            if (RenameFile != null)
            {
                RenameFile(CurrentName, NewName, ref Cancel, ref CancelMessage, virtualFolder);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseRenameFileEvent(this, CurrentName, NewName, ref Cancel, ref CancelMessage, virtualFolder);
            }
        }

        /// <summary>
        /// Occurs when a site command is received.
        /// </summary>
        public event SiteCommandDelegate SiteCommand;
        internal void OnSiteCommand(string Arguments, ref bool Cancel, ref string CancelMessage)
        {
            if (SiteCommand != null)
            {
                SiteCommand(Arguments, ref Cancel, ref CancelMessage);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseSiteCommandEvent(this, Arguments, ref Cancel, ref CancelMessage);
            }
        }

        /// <summary>
        /// Occurs when the state of this session has been changed.
        /// </summary>
        public event StateChangedDelegate StateChanged;
        /// <summary>
        /// Subscribers receive the new and the old state before _state is updated, so State still
        /// shows the old value during the callback.
        /// </summary>
        internal void SetState(States NewState)
        {
            if (StateChanged != null)
            {
                StateChanged(NewState, this._state);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseStateChangedEvent(this, NewState, this._state);
            }
            // Stored after notification, whichever path raised the event.
            this._state = NewState;
        }

        /// <summary>
        /// Occurs when a file transfer has started.
        /// </summary>
        public event TransferStartedDelegate TransferStarted;
        internal void OnTransferStarted(string Filename, bool IsGet)
        {
            if (TransferStarted != null)
            {
                TransferStarted(Filename, IsGet);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseTransferStartedEvent(this, Filename, IsGet);
            }
        }

        /// <summary>
        /// Occurs when a file transfer has finished, whether it was successful or not.
        /// </summary>
        public event TransferFinishedDelegate TransferFinished;
        /// <summary>
        /// Both transfer methods call this from their finally blocks, so it runs for completed,
        /// aborted and failed transfers alike.
        /// </summary>
        internal void OnTransferFinished(string Filename, bool WasGet, Exception ex)
        {
            if (TransferFinished != null)
            {
                TransferFinished(Filename, WasGet, ex);
            }
            else
            {// Pass it to the FtpServer
                _server.RaiseTransferFinishedEvent(this, Filename, WasGet, ex);
            }
        }

    }
}
