// Stand-in for CleverComponents InetSuite's FtpServer (not served here), as 213 ServiceV2 and
// VirtualFileHandlerV2 drive it: it serves FTP on the bound port and leaves logins and every file
// operation to the events (Authenticate, GetFileList, GetFile, PutFile, CreateDir, Delete,
// Rename), which get full paths: the account's root folder joined with the client's path.
// Passive (PASV/EPSV) and active (PORT) data connections; explicit or implicit TLS when UseTls
// asks for it, with the certificate from GetCertificate. Own code, written from those callers.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Security;
using System.Net.Sockets;
using System.Security.Authentication;
using System.Text;
using System.Threading;

namespace CleverComponents.InetSuite
{
    public class FtpServer
    {
        private readonly List<Session> _sessions = new List<Session>();
        private Socket _listener;
        private volatile bool _stopping;

        public FtpServer()
        {
            ServerName = "FTP Server";
            CharSet = "UTF-8";
            Port = 21;
            BatchSize = 8192;
            UseFxp = true;
        }

        public event EventHandler<ConnectionEventArgs> ConnectionAccepted;
        public event EventHandler<ConnectionEventArgs> ConnectionClosed;
        public event EventHandler<FtpAuthenticateEventArgs> Authenticate;
        public event EventHandler<TcpCommandEventArgs> CommandReceived;
        public event EventHandler<TcpResponseEventArgs> ResponseSent;
        public event EventHandler<GetCertificateEventArgs> GetCertificate;
        public event EventHandler<ServerErrorEventArgs> ServerError;
        public event EventHandler<FtpFileListEventArgs> GetFileList;
        public event EventHandler<FtpGetFileEventArgs> GetFile;
        public event EventHandler<FtpPutFileEventArgs> PutFile;
        public event EventHandler<FtpFileTransferEventArgs> PutFileDone;
        public event EventHandler<FtpNameEventArgs> CreateDir;
        public event EventHandler<FtpNameEventArgs> Delete;
        public event EventHandler<FtpRenameEventArgs> Rename;

        /// <summary>Shown in the 220 greeting.</summary>
        public string ServerName { get; set; }

        /// <summary>The encoding of commands, replies and listings.</summary>
        public string CharSet { get; set; }

        public DirListingStyle DirListingStyle { get; set; }

        /// <summary>Listen on all IPv6 addresses instead of <see cref="LocalBinding"/>.</summary>
        public bool UseIpV6 { get; set; }

        /// <summary>The IPv4 address to listen on; empty means all.</summary>
        public string LocalBinding { get; set; }

        /// <summary>The address (or host name) announced in PASV replies; empty means the address the client connected to.</summary>
        public string PassiveHost { get; set; }

        public int Port { get; set; }

        /// <summary>The port range for passive data connections; 0 lets the system choose.</summary>
        public int DataPortBegin { get; set; }

        public int DataPortEnd { get; set; }

        /// <summary>The root folder of accounts that bring none.</summary>
        public string RootDir { get; set; }

        /// <summary>When false, the "anonymous" login is refused without asking Authenticate.</summary>
        public bool AllowAnonymousAccess { get; set; }

        public bool CaseInsensitive { get; set; }

        public ServerTlsMode UseTls { get; set; }

        public Sspi.TlsFlags TlsFlags { get; set; }

        /// <summary>When false, PORT may only name the client's own address.</summary>
        public bool UseFxp { get; set; }

        /// <summary>Idle time in milliseconds after which a connection is closed.</summary>
        public int SessionTimeOut { get; set; }

        /// <summary>The buffer size of file transfers in bytes.</summary>
        public int BatchSize { get; set; }

        public void Start()
        {
            _stopping = false;
            IPAddress address = UseIpV6 ? IPAddress.IPv6Any : IPAddress.Parse(string.IsNullOrEmpty(LocalBinding) ? "0.0.0.0" : LocalBinding);
            Socket listener = new Socket(address.AddressFamily, SocketType.Stream, ProtocolType.Tcp);
            listener.Bind(new IPEndPoint(address, Port));
            listener.Listen(50);
            _listener = listener;
            new Thread(AcceptLoop) { IsBackground = true, Name = "FTP accept " + Port }.Start();
        }

        public void Stop()
        {
            _stopping = true;
            if (_listener != null)
            {
                _listener.Close();
                _listener = null;
            }

            Session[] sessions;
            lock (_sessions)
                sessions = _sessions.ToArray();
            foreach (Session session in sessions)
                session.Connection.Close(false);
        }

        private void AcceptLoop()
        {
            Socket listener = _listener;
            while (!_stopping)
            {
                Socket client;
                try
                {
                    client = listener.Accept();
                }
                catch (Exception ex)
                {
                    if (_stopping || ex is ObjectDisposedException)
                        return;
                    Raise(ServerError, new ServerErrorEventArgs(ex));
                    continue;
                }

                Session session = new Session(this, client);
                lock (_sessions)
                    _sessions.Add(session);
                new Thread(session.Run) { IsBackground = true, Name = "FTP session" }.Start();
            }
        }

        private void Raise<T>(EventHandler<T> handler, T e)
        {
            if (handler != null)
                handler(this, e);
        }

        /// <summary>One client: reads its commands and answers them.</summary>
        private sealed class Session
        {
            private readonly FtpServer _server;
            private readonly Encoding _encoding;
            private string _userName;
            private FtpUserAccountItem _account;
            private bool _loggedIn;
            private string _rootDir;
            private string _currentDir = "/";
            private string _renameFrom;
            private long _restart;
            private Socket _passive;
            private IPEndPoint _active;
            private Certificate _certificate;
            private bool _protectData;

            internal Session(FtpServer server, Socket socket)
            {
                _server = server;
                Connection = new FtpCommandConnection(socket);
                _encoding = Encoding.GetEncoding(string.IsNullOrEmpty(server.CharSet) ? "UTF-8" : server.CharSet);
                int timeout = server.SessionTimeOut <= 0 || server.SessionTimeOut == int.MaxValue ? 0 : server.SessionTimeOut;
                socket.ReceiveTimeout = timeout;
                socket.SendTimeout = timeout;
            }

            internal FtpCommandConnection Connection { get; private set; }

            internal void Run()
            {
                try
                {
                    _server.Raise(_server.ConnectionAccepted, new ConnectionEventArgs(Connection));
                    if (_server.UseTls == ServerTlsMode.Implicit)
                        StartTls();
                    Reply("220 " + _server.ServerName);

                    string line;
                    while ((line = ReadLine()) != null)
                    {
                        if (line.Length == 0)
                            continue;
                        if (!Handle(line))
                            break;
                    }
                }
                catch (IOException)
                {
                    // The client went away or stayed idle past SessionTimeOut.
                }
                catch (SocketException)
                {
                }
                catch (ObjectDisposedException)
                {
                }
                catch (Exception ex)
                {
                    _server.Raise(_server.ServerError, new ServerErrorEventArgs(ex));
                }
                finally
                {
                    ClosePassive();
                    Connection.Close(false);
                    lock (_server._sessions)
                        _server._sessions.Remove(this);
                    _server.Raise(_server.ConnectionClosed, new ConnectionEventArgs(Connection));
                }
            }

            private string ReadLine()
            {
                MemoryStream line = new MemoryStream();
                Stream stream = Connection.Stream;
                int b;
                while ((b = stream.ReadByte()) != -1)
                {
                    if (b == '\n')
                        return _encoding.GetString(line.ToArray()).TrimEnd('\r');
                    line.WriteByte((byte)b);
                }

                return null;
            }

            private void Reply(string text)
            {
                Connection.WriteLine(text, _encoding);
                _server.Raise(_server.ResponseSent, new TcpResponseEventArgs(Connection, text));
            }

            /// <summary>Runs one command; false ends the session.</summary>
            private bool Handle(string line)
            {
                TcpCommandParams command = new TcpCommandParams(line);
                try
                {
                    _server.Raise(_server.CommandReceived, new TcpCommandEventArgs(Connection, command));
                    return Execute(command.Command, command.Parameters);
                }
                catch (FtpServerError error)
                {
                    Reply(error.ErrorCode.ToString(CultureInfo.InvariantCulture) + " " + error.Message);
                }
                catch (IOException)
                {
                    Reply("426 Connection closed; transfer aborted.");
                }
                catch (SocketException)
                {
                    Reply("425 Can't open data connection.");
                }
                catch (Exception ex)
                {
                    _server.Raise(_server.ServerError, new ServerErrorEventArgs(ex));
                    Reply("451 " + ex.Message);
                }

                return true;
            }

            private bool Execute(string command, string arg)
            {
                switch (command)
                {
                    case "USER":
                        _userName = arg;
                        _loggedIn = false;
                        Reply("331 Password required for " + arg + ".");
                        return true;
                    case "PASS":
                        Login(arg);
                        return true;
                    case "QUIT":
                        Reply("221 Goodbye.");
                        return false;
                    case "NOOP":
                        Reply("200 NOOP command successful.");
                        return true;
                    case "SYST":
                        Reply("215 UNIX Type: L8");
                        return true;
                    case "FEAT":
                        Reply("211-Features:\r\n SIZE\r\n REST STREAM\r\n PASV\r\n EPSV\r\n UTF8\r\n" +
                              (_server.UseTls == ServerTlsMode.None ? string.Empty : " AUTH TLS\r\n PBSZ\r\n PROT\r\n") + "211 End");
                        return true;
                    case "OPTS":
                    case "TYPE":
                    case "MODE":
                    case "STRU":
                        Reply("200 " + command + " command successful.");
                        return true;
                    case "AUTH":
                        if (_server.UseTls != ServerTlsMode.Explicit && _server.UseTls != ServerTlsMode.Both)
                            throw new FtpServerError("TLS is not enabled.", 504);
                        Reply("234 AUTH " + arg + " successful.");
                        StartTls();
                        return true;
                    case "PBSZ":
                        Reply("200 PBSZ=0");
                        return true;
                    case "PROT":
                        if (_certificate == null && arg.ToUpperInvariant() == "P")
                            throw new FtpServerError("PROT P needs AUTH TLS first.", 503);
                        _protectData = arg.ToUpperInvariant() == "P";
                        Reply("200 PROT " + arg + " command successful.");
                        return true;
                }

                if (!_loggedIn)
                    throw new FtpServerError("Please login with USER and PASS.", 530);

                switch (command)
                {
                    case "PWD":
                    case "XPWD":
                        Reply("257 \"" + _currentDir + "\" is the current directory.");
                        break;
                    case "CWD":
                    case "XCWD":
                        _currentDir = Resolve(arg);
                        Reply("250 CWD command successful.");
                        break;
                    case "CDUP":
                    case "XCUP":
                        _currentDir = Resolve("..");
                        Reply("250 CDUP command successful.");
                        break;
                    case "PASV":
                    case "EPSV":
                        OpenPassive(command == "EPSV");
                        break;
                    case "PORT":
                        SetActive(arg);
                        break;
                    case "REST":
                        _restart = long.Parse(arg, CultureInfo.InvariantCulture);
                        Reply("350 Restarting at " + _restart + ".");
                        break;
                    case "LIST":
                    case "NLST":
                        List(arg, command == "NLST");
                        break;
                    case "SIZE":
                        Size(arg);
                        break;
                    case "RETR":
                        Retrieve(arg);
                        break;
                    case "STOR":
                    case "APPE":
                        Store(arg, command == "APPE");
                        break;
                    case "DELE":
                    case "RMD":
                    case "XRMD":
                        FtpNameEventArgs delete = new FtpNameEventArgs(Connection, FullPath(Resolve(arg)));
                        _server.Raise(_server.Delete, delete);
                        CheckResult(delete);
                        Reply("250 " + command + " command successful.");
                        break;
                    case "MKD":
                    case "XMKD":
                        string dir = Resolve(arg);
                        FtpNameEventArgs create = new FtpNameEventArgs(Connection, FullPath(dir));
                        _server.Raise(_server.CreateDir, create);
                        CheckResult(create);
                        Reply("257 \"" + dir + "\" directory created.");
                        break;
                    case "RNFR":
                        _renameFrom = Resolve(arg);
                        Reply("350 File exists, ready for destination name.");
                        break;
                    case "RNTO":
                        if (_renameFrom == null)
                            throw new FtpServerError("Bad sequence of commands.", 503);
                        FtpRenameEventArgs rename = new FtpRenameEventArgs(Connection, FullPath(_renameFrom), FullPath(Resolve(arg)));
                        _renameFrom = null;
                        _server.Raise(_server.Rename, rename);
                        CheckResult(rename);
                        Reply("250 Rename successful.");
                        break;
                    default:
                        throw new FtpServerError("Command not implemented.", 502);
                }

                return true;
            }

            private void Login(string password)
            {
                if (_userName == null)
                    throw new FtpServerError("Login with USER first.", 503);

                FtpAuthenticateEventArgs e = new FtpAuthenticateEventArgs(Connection, _userName, password);
                try
                {
                    if (_server.AllowAnonymousAccess || !_userName.Equals("anonymous", StringComparison.OrdinalIgnoreCase))
                        _server.Raise(_server.Authenticate, e);
                }
                catch (Exception ex)
                {
                    // A handler that throws refuses the login with its message.
                    throw new FtpServerError(ex.Message, 530);
                }

                if (!e.IsAuthorized)
                    throw new FtpServerError("Login incorrect.", 530);

                _account = e.Account;
                _rootDir = _account != null && _account.RootDir != null ? _account.RootDir : _server.RootDir ?? string.Empty;
                Connection.UserName = _account != null ? _account.UserName : _userName;
                _currentDir = "/";
                _loggedIn = true;
                Reply("230 User " + _userName + " logged in.");
            }

            /// <summary>The client's path made absolute against the current directory, without "." and "..".</summary>
            private string Resolve(string path)
            {
                if (!path.StartsWith("/", StringComparison.Ordinal))
                    path = _currentDir.TrimEnd('/') + "/" + path;

                List<string> parts = new List<string>();
                foreach (string segment in path.Split('/'))
                {
                    if (segment.Length == 0 || segment == ".")
                        continue;
                    if (segment == "..")
                    {
                        if (parts.Count > 0)
                            parts.RemoveAt(parts.Count - 1);
                    }
                    else
                    {
                        parts.Add(segment);
                    }
                }

                return "/" + string.Join("/", parts);
            }

            /// <summary>The name the events get: the account's root folder joined with the client's path.</summary>
            private string FullPath(string ftpPath)
            {
                return _rootDir.TrimEnd('/', '\\') + ftpPath.Replace('/', Path.DirectorySeparatorChar);
            }

            private static void CheckResult(FtpResultEventArgs e)
            {
                if (!e.Success)
                    throw new FtpServerError(string.IsNullOrEmpty(e.ErrorMessage) ? "Requested action not taken." : e.ErrorMessage, 550);
            }

            private FtpFileListEventArgs ListEntries(string ftpPath, string mask, bool includeHidden)
            {
                FtpFileListEventArgs e = new FtpFileListEventArgs(Connection, FullPath(ftpPath), mask, includeHidden);
                _server.Raise(_server.GetFileList, e);
                return e;
            }

            /// <summary>Lists a folder's entries, or the one entry a path names.</summary>
            private FtpFileListEventArgs ListPath(string arg, bool includeHidden)
            {
                string path = Resolve(arg);
                FtpFileListEventArgs e = ListEntries(path, string.Empty, includeHidden);
                if (!e.Success && path != "/")
                {
                    int slash = path.LastIndexOf('/');
                    e = ListEntries(slash == 0 ? "/" : path.Substring(0, slash), path.Substring(slash + 1), includeHidden);
                }

                CheckResult(e);
                return e;
            }

            private void List(string arg, bool namesOnly)
            {
                bool includeHidden = false;
                while (arg.StartsWith("-", StringComparison.Ordinal))
                {
                    int space = arg.IndexOf(' ');
                    includeHidden |= (space < 0 ? arg : arg.Substring(0, space)).Contains("a");
                    arg = space < 0 ? string.Empty : arg.Substring(space + 1).TrimStart();
                }

                FtpFileListEventArgs e = ListPath(arg, includeHidden);
                StringBuilder text = new StringBuilder();
                foreach (FtpFileInfo item in e.FileList)
                    text.Append(namesOnly ? item.FileName : item.Format(_server.DirListingStyle)).Append("\r\n");

                Reply("150 Opening data connection for directory list.");
                using (Stream data = OpenData())
                {
                    byte[] bytes = _encoding.GetBytes(text.ToString());
                    data.Write(bytes, 0, bytes.Length);
                }
                Reply("226 Transfer complete.");
            }

            private void Size(string arg)
            {
                FtpFileListEventArgs e = ListPath(arg, true);
                FtpFileInfo file = e.FileList.FirstOrDefault(f => !f.IsDirectory);
                if (e.FileList.Count != 1 || file == null)
                    throw new FtpServerError("Not a plain file.", 550);
                Reply("213 " + file.Size.ToString(CultureInfo.InvariantCulture));
            }

            private void Retrieve(string arg)
            {
                long restart = _restart;
                _restart = 0;
                FtpGetFileEventArgs e = new FtpGetFileEventArgs(Connection, FullPath(Resolve(arg)));
                _server.Raise(_server.GetFile, e);
                CheckResult(e);
                if (e.Stream == null)
                    throw new FtpServerError("File unavailable.", 550);

                using (Stream file = e.Stream)
                {
                    if (restart > 0)
                        file.Seek(restart, SeekOrigin.Begin);
                    Reply("150 Opening data connection for " + arg + ".");
                    using (Stream data = OpenData())
                        Copy(file, data);
                }
                Reply("226 Transfer complete.");
            }

            private void Store(string arg, bool append)
            {
                long restart = _restart;
                _restart = 0;
                string fullPath = FullPath(Resolve(arg));
                FtpPutFileEventArgs e = new FtpPutFileEventArgs(Connection, fullPath, !append && restart == 0);
                _server.Raise(_server.PutFile, e);
                CheckResult(e);
                if (e.Stream == null)
                    throw new FtpServerError("Cannot store the file.", 550);

                using (Stream file = e.Stream)
                {
                    if (append)
                        file.Seek(0, SeekOrigin.End);
                    else if (restart > 0)
                        file.Seek(restart, SeekOrigin.Begin);
                    Reply("150 Opening data connection for " + arg + ".");
                    using (Stream data = OpenData())
                        Copy(data, file);
                }
                Reply("226 Transfer complete.");
                _server.Raise(_server.PutFileDone, new FtpFileTransferEventArgs(Connection, fullPath));
            }

            private void Copy(Stream from, Stream to)
            {
                byte[] buffer = new byte[Math.Max(_server.BatchSize, 4096)];
                int read;
                while ((read = from.Read(buffer, 0, buffer.Length)) > 0)
                    to.Write(buffer, 0, read);
            }

            private void OpenPassive(bool extended)
            {
                ClosePassive();
                IPAddress local = ((IPEndPoint)Connection.Socket.LocalEndPoint).Address;
                IPAddress announce = local.IsIPv4MappedToIPv6 ? local.MapToIPv4() : local;
                if (!extended && !string.IsNullOrEmpty(_server.PassiveHost))
                {
                    IPAddress parsed;
                    announce = IPAddress.TryParse(_server.PassiveHost, out parsed)
                        ? parsed
                        : Dns.GetHostAddresses(_server.PassiveHost).First(a => a.AddressFamily == AddressFamily.InterNetwork);
                }
                if (!extended && announce.AddressFamily != AddressFamily.InterNetwork)
                    throw new FtpServerError("Use EPSV on IPv6.", 522);

                Socket listener = new Socket(local.AddressFamily, SocketType.Stream, ProtocolType.Tcp);
                try
                {
                    BindDataPort(listener, local);
                    listener.Listen(1);
                }
                catch
                {
                    listener.Close();
                    throw;
                }
                _passive = listener;
                _active = null;

                int port = ((IPEndPoint)listener.LocalEndPoint).Port;
                if (extended)
                {
                    Reply("229 Entering Extended Passive Mode (|||" + port + "|)");
                }
                else
                {
                    Reply("227 Entering Passive Mode (" + string.Join(",", announce.GetAddressBytes()) + "," + (port >> 8) + "," + (port & 0xFF) + ").");
                }
            }

            private void BindDataPort(Socket listener, IPAddress local)
            {
                if (_server.DataPortBegin <= 0 || _server.DataPortEnd < _server.DataPortBegin)
                {
                    listener.Bind(new IPEndPoint(local, 0));
                    return;
                }

                for (int port = _server.DataPortBegin; port <= _server.DataPortEnd; port++)
                {
                    try
                    {
                        listener.Bind(new IPEndPoint(local, port));
                        return;
                    }
                    catch (SocketException)
                    {
                    }
                }
                throw new FtpServerError("No free data port.", 425);
            }

            private void SetActive(string arg)
            {
                string[] parts = arg.Split(',');
                if (parts.Length != 6)
                    throw new FtpServerError("Syntax error in parameters.", 501);
                byte[] values = parts.Select(p => byte.Parse(p.Trim(), CultureInfo.InvariantCulture)).ToArray();
                IPAddress address = new IPAddress(new[] { values[0], values[1], values[2], values[3] });
                if (!_server.UseFxp && address.ToString() != Connection.PeerIP)
                    throw new FtpServerError("PORT to another host is not allowed.", 501);

                ClosePassive();
                _active = new IPEndPoint(address, values[4] * 256 + values[5]);
                Reply("200 PORT command successful.");
            }

            private Stream OpenData()
            {
                Socket socket;
                if (_passive != null)
                {
                    try
                    {
                        int timeout = Connection.Socket.ReceiveTimeout > 0 ? Connection.Socket.ReceiveTimeout : 60000;
                        if (!_passive.Poll(timeout * 1000, SelectMode.SelectRead))
                            throw new FtpServerError("Can't open data connection.", 425);
                        socket = _passive.Accept();
                    }
                    finally
                    {
                        ClosePassive();
                    }
                }
                else if (_active != null)
                {
                    socket = new Socket(_active.AddressFamily, SocketType.Stream, ProtocolType.Tcp);
                    socket.Connect(_active);
                    _active = null;
                }
                else
                {
                    throw new FtpServerError("Use PORT or PASV first.", 425);
                }

                socket.ReceiveTimeout = Connection.Socket.ReceiveTimeout;
                socket.SendTimeout = Connection.Socket.SendTimeout;
                Stream stream = new NetworkStream(socket, true);
                if (_protectData)
                {
                    SslStream ssl = new SslStream(stream, false);
                    ssl.AuthenticateAsServer(_certificate.X509Certificate, false, Protocols(), false);
                    stream = ssl;
                }
                return stream;
            }

            private void ClosePassive()
            {
                if (_passive != null)
                {
                    _passive.Close();
                    _passive = null;
                }
            }

            private void StartTls()
            {
                if (_certificate == null)
                {
                    GetCertificateEventArgs e = new GetCertificateEventArgs();
                    _server.Raise(_server.GetCertificate, e);
                    if (e.Certificate == null)
                        throw new IOException("No certificate for TLS.");
                    _certificate = e.Certificate;
                }

                SslStream ssl = new SslStream(Connection.Stream, false);
                ssl.AuthenticateAsServer(_certificate.X509Certificate, false, Protocols(), false);
                Connection.Stream = ssl;
            }

            private SslProtocols Protocols()
            {
                Sspi.TlsFlags flags = _server.TlsFlags;
                SslProtocols protocols = SslProtocols.None;
                if ((flags & Sspi.TlsFlags.Tls10) != 0)
                    protocols |= SslProtocols.Tls;
                if ((flags & Sspi.TlsFlags.Tls11) != 0)
                    protocols |= SslProtocols.Tls11;
                if ((flags & Sspi.TlsFlags.Tls12) != 0)
                    protocols |= SslProtocols.Tls12;
                return protocols == SslProtocols.None ? SslProtocols.Tls | SslProtocols.Tls11 | SslProtocols.Tls12 : protocols;
            }
        }
    }
}
