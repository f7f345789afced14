// Plain stand-in for the Rebex file server library (SFTP server, virtual file systems), written from
// its caller, 213 ServiceSftp.vb. An SSH/SFTP server would outgrow all its callers, so this stand-in
// only lets that code run: FileServer records its settings, endpoints and host keys, Start and Stop
// change its state, and no socket is opened, so no SFTP client is served and no event is raised.
// Licensing.Key only keeps the value that the caller's own licence handling sets; nothing here makes
// or checks a key.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Security.Cryptography;
using System.Text;
using Rebex.IO.FileSystem;

namespace Rebex
{
    public static class Licensing
    {
        public static string Key { get; set; }
    }
}

namespace Rebex.Net
{
    public enum SshPrivateKeyFormat
    {
        Pkcs8
    }

    /// <summary>
    /// An RSA host key. The stand-in keeps it in its own file format (the key's XML form); the
    /// format and password arguments are not used.
    /// </summary>
    public class SshPrivateKey
    {
        private readonly RSA _rsa;

        private SshPrivateKey(RSA rsa)
        {
            _rsa = rsa;
        }

        public SshPrivateKey(string path, string password)
        {
            _rsa = new RSACryptoServiceProvider();
            _rsa.FromXmlString(File.ReadAllText(path));
        }

        public static SshPrivateKey Generate()
        {
            return new SshPrivateKey(new RSACryptoServiceProvider(2048));
        }

        public void Save(string path, string password, SshPrivateKeyFormat format)
        {
            File.WriteAllText(path, _rsa.ToXmlString(true), Encoding.ASCII);
        }
    }
}

namespace Rebex.Net.Servers
{
    public enum FileServerProtocol
    {
        Sftp
    }

    public class SshParameters
    {
        public bool Compression { get; set; }
        public int CompressionLevel { get; set; }
    }

    public class FileServerSettings
    {
        public Encoding SftpEncoding { get; set; }
        public Encoding ShellEncoding { get; set; }
        public int MaxIdleDuration { get; set; }
        public SshParameters SshParameters { get; } = new SshParameters();
        public int ReceiveBufferSize { get; set; }
        public int SendBufferSize { get; set; }
        public bool KeepSessionsAlive { get; set; }
    }

    public class ServerSession
    {
        public void SendMessage(string message)
        {
        }
    }

    public class FileServerUser
    {
        public FileServerUser(string name, string password)
        {
            Name = name;
        }

        public string Name { get; }

        public FileSystemProvider FileSystem { get; private set; }

        public void SetFileSystem(FileSystemProvider fileSystem, object shellOptions)
        {
            FileSystem = fileSystem;
        }
    }

    public class AuthenticationEventArgs : EventArgs
    {
        public string UserName { get; set; }
        public string Password { get; set; }
        public IPAddress ClientAddress { get; set; }
        public ServerSession Session { get; set; }
        public FileServerUser AcceptedUser { get; private set; }
        public object UserState { get; private set; }
        public bool Rejected { get; private set; }

        public void Accept(FileServerUser user, object state)
        {
            AcceptedUser = user;
            UserState = state;
        }

        public void Reject()
        {
            Rejected = true;
        }
    }

    public class ShellCommandEventArgs : EventArgs
    {
        public string Command { get; set; }
        public string RawArguments { get; set; }
    }

    public class ErrorEventArgs : EventArgs
    {
        public Exception Error { get; set; }
    }

    public class FileServer
    {
        private readonly List<IPEndPoint> _endPoints = new List<IPEndPoint>();

        public FileServerSettings Settings { get; } = new FileServerSettings();
        public List<SshPrivateKey> Keys { get; } = new List<SshPrivateKey>();
        public bool IsRunning { get; private set; }

        public event EventHandler<AuthenticationEventArgs> Authentication;
        public event EventHandler<ShellCommandEventArgs> ShellCommand;
        public event EventHandler<ErrorEventArgs> ErrorOccurred;

        public void Bind(IPEndPoint endPoint, FileServerProtocol protocol)
        {
            _endPoints.Add(endPoint);
        }

        public void Start()
        {
            IsRunning = true;
        }

        public void Stop()
        {
            IsRunning = false;
        }
    }
}
