// Stand-in for CleverComponents InetSuite (not served here): the connection, account, setting
// and event-argument types of its FTP server, as 213 (ServiceV2, VirtualFileHandlerV2,
// SessionInfo) uses them. Own code, written from those callers.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;

namespace CleverComponents.InetSuite
{
    /// <summary>How the FTP server writes LIST lines.</summary>
    public enum DirListingStyle
    {
        UnixStyle,
        DosStyle
    }

    /// <summary>Whether the FTP server offers TLS on the control and data connections.</summary>
    public enum ServerTlsMode
    {
        None,
        Explicit,
        Implicit,
        Both
    }

    /// <summary>What an account may do on the server.</summary>
    [Flags]
    public enum FtpServerPermissions
    {
        All = 0xFF
    }

    /// <summary>An error reply: thrown by a command handler to refuse a command with this code
    /// and text, and by the <see cref="Ftp"/> client when the server answers with an error.</summary>
    public class FtpServerError : Exception
    {
        public FtpServerError(string message, int errorCode) : base(message)
        {
            ErrorCode = errorCode;
        }

        public int ErrorCode { get; private set; }
    }

    /// <summary>The connection failed or broke while talking to the peer.</summary>
    public class SocketError : Exception
    {
        public SocketError(string message, Exception innerException) : base(message, innerException)
        {
        }
    }

    /// <summary>The account a login handler grants: its name, password, display name, root folder
    /// and permissions.</summary>
    public class FtpUserAccountItem
    {
        public FtpUserAccountItem(string userName, string password, string displayName, string rootDir, FtpServerPermissions permissions)
        {
            UserName = userName;
            Password = password;
            DisplayName = displayName;
            RootDir = rootDir;
            Permissions = permissions;
        }

        public string UserName { get; private set; }
        public string Password { get; private set; }
        public string DisplayName { get; private set; }
        public string RootDir { get; private set; }
        public FtpServerPermissions Permissions { get; private set; }
    }

    /// <summary>A client connected to the server.</summary>
    public class UserConnection : IDisposable
    {
        private readonly Socket _socket;
        private readonly object _writeLock = new object();
        private Stream _stream;

        internal UserConnection(Socket socket)
        {
            _socket = socket;
            _stream = new NetworkStream(socket, false);
            IP = ((IPEndPoint)socket.RemoteEndPoint).Address;
            PeerIP = IP.IsIPv4MappedToIPv6 ? IP.MapToIPv4().ToString() : IP.ToString();
        }

        /// <summary>The address of the client.</summary>
        public IPAddress IP { get; private set; }

        /// <summary>The address of the client as text.</summary>
        public string PeerIP { get; private set; }

        /// <summary>The account name once the client has logged in.</summary>
        public string UserName { get; internal set; }

        internal Socket Socket
        {
            get { return _socket; }
        }

        internal Stream Stream
        {
            get { return _stream; }
            set { _stream = value; }
        }

        /// <summary>Sends the bytes of <paramref name="data"/> to the client as they are.</summary>
        public void WriteData(Stream data)
        {
            lock (_writeLock)
            {
                data.CopyTo(_stream);
                _stream.Flush();
            }
        }

        internal void WriteLine(string line, System.Text.Encoding encoding)
        {
            WriteData(new MemoryStream(encoding.GetBytes(line + "\r\n")));
        }

        /// <summary>Closes the connection; <paramref name="notifyPeer"/> sends a 421 reply first.</summary>
        public void Close(bool notifyPeer)
        {
            if (notifyPeer)
            {
                try { WriteLine("421 Closing control connection.", System.Text.Encoding.ASCII); }
                catch { }
            }
            try { _socket.Shutdown(SocketShutdown.Both); }
            catch { }
            _socket.Close();
        }

        public void Dispose()
        {
            Close(false);
        }
    }

    /// <summary>The command connection of an FTP client.</summary>
    public class FtpCommandConnection : UserConnection
    {
        internal FtpCommandConnection(Socket socket) : base(socket)
        {
        }
    }

    public class ConnectionEventArgs : EventArgs
    {
        internal ConnectionEventArgs(UserConnection connection)
        {
            Connection = connection;
        }

        public UserConnection Connection { get; private set; }
    }

    /// <summary>Base of the events raised for one FTP client.</summary>
    public class FtpConnectionEventArgs : EventArgs
    {
        internal FtpConnectionEventArgs(FtpCommandConnection connection)
        {
            Connection = connection;
        }

        public FtpCommandConnection Connection { get; private set; }
    }

    /// <summary>Raised for USER/PASS: set IsAuthorized and Account to let the client in.</summary>
    public class FtpAuthenticateEventArgs : FtpConnectionEventArgs
    {
        internal FtpAuthenticateEventArgs(FtpCommandConnection connection, string userName, string password) : base(connection)
        {
            UserName = userName;
            Password = password;
        }

        public string UserName { get; private set; }
        public string Password { get; private set; }
        public bool Handled { get; set; }
        public bool IsAuthorized { get; set; }
        public FtpUserAccountItem Account { get; set; }
    }

    /// <summary>The outcome a file-system handler reports: Success, or an ErrorMessage for the reply.</summary>
    public class FtpResultEventArgs : FtpConnectionEventArgs
    {
        internal FtpResultEventArgs(FtpCommandConnection connection) : base(connection)
        {
        }

        public bool Success { get; set; }
        public string ErrorMessage { get; set; }
    }

    /// <summary>Raised for MKD (CreateDir) and DELE/RMD (Delete) with the full path in Name.</summary>
    public class FtpNameEventArgs : FtpResultEventArgs
    {
        internal FtpNameEventArgs(FtpCommandConnection connection, string name) : base(connection)
        {
            Name = name;
        }

        public string Name { get; private set; }
    }

    public class FtpRenameEventArgs : FtpResultEventArgs
    {
        internal FtpRenameEventArgs(FtpCommandConnection connection, string currentName, string newName) : base(connection)
        {
            CurrentName = currentName;
            NewName = newName;
        }

        public string CurrentName { get; private set; }
        public string NewName { get; private set; }
    }

    /// <summary>Raised for RETR: the handler opens Stream for reading.</summary>
    public class FtpGetFileEventArgs : FtpResultEventArgs
    {
        internal FtpGetFileEventArgs(FtpCommandConnection connection, string fileName) : base(connection)
        {
            FileName = fileName;
        }

        public string FileName { get; private set; }
        public Stream Stream { get; set; }
    }

    /// <summary>Raised for STOR (Overwrite) and APPE: the handler opens Stream for writing.</summary>
    public class FtpPutFileEventArgs : FtpGetFileEventArgs
    {
        internal FtpPutFileEventArgs(FtpCommandConnection connection, string fileName, bool overwrite) : base(connection, fileName)
        {
            Overwrite = overwrite;
        }

        public bool Overwrite { get; private set; }
    }

    /// <summary>Raised after an upload has been stored.</summary>
    public class FtpFileTransferEventArgs : FtpConnectionEventArgs
    {
        internal FtpFileTransferEventArgs(FtpCommandConnection connection, string fileName) : base(connection)
        {
            FileName = fileName;
        }

        public string FileName { get; private set; }
    }

    /// <summary>Raised for LIST/NLST/SIZE: the handler fills FileList with the entries of PathName
    /// (FileMask empty) or with the entry named FileMask in PathName.</summary>
    public class FtpFileListEventArgs : FtpResultEventArgs
    {
        internal FtpFileListEventArgs(FtpCommandConnection connection, string pathName, string fileMask, bool includeHidden) : base(connection)
        {
            PathName = pathName;
            FileMask = fileMask;
            IncludeHidden = includeHidden;
            FileList = new List<FtpFileInfo>();
        }

        public string PathName { get; private set; }
        public string FileMask { get; private set; }
        public bool IncludeHidden { get; private set; }
        public List<FtpFileInfo> FileList { get; private set; }
    }

    /// <summary>The command line a client sent, split into command and parameters.</summary>
    public class TcpCommandParams
    {
        internal TcpCommandParams(string rawCommand)
        {
            RawCommand = rawCommand;
            int space = rawCommand.IndexOf(' ');
            Command = (space < 0 ? rawCommand : rawCommand.Substring(0, space)).ToUpperInvariant();
            Parameters = space < 0 ? string.Empty : rawCommand.Substring(space + 1);
        }

        public string RawCommand { get; private set; }
        public string Command { get; private set; }
        public string Parameters { get; private set; }
    }

    /// <summary>Raised for every command before it runs; throw FtpServerError to refuse it.</summary>
    public class TcpCommandEventArgs : FtpConnectionEventArgs
    {
        internal TcpCommandEventArgs(FtpCommandConnection connection, TcpCommandParams commandParams) : base(connection)
        {
            CommandParams = commandParams;
        }

        public TcpCommandParams CommandParams { get; private set; }
    }

    public class TcpResponseEventArgs : FtpConnectionEventArgs
    {
        internal TcpResponseEventArgs(FtpCommandConnection connection, string response) : base(connection)
        {
            Response = response;
        }

        public string Response { get; private set; }
    }

    /// <summary>Raised when a TLS handshake needs the server certificate.</summary>
    public class GetCertificateEventArgs : EventArgs
    {
        public Certificate Certificate { get; set; }
        public bool Handled { get; set; }
    }

    public class ServerErrorEventArgs : EventArgs
    {
        internal ServerErrorEventArgs(Exception exception)
        {
            Exception = exception;
        }

        public Exception Exception { get; private set; }
    }
}

namespace CleverComponents.InetSuite.Sspi
{
    /// <summary>The TLS versions the server accepts.</summary>
    [Flags]
    public enum TlsFlags
    {
        Tls10 = 1,
        Tls11 = 2,
        Tls12 = 4,
        ClientRenegotiation = 8
    }
}
