// Stand-in for CleverComponents InetSuite's Ftp client (not served here), as 223
// FileProviders/FtpServer and 229 BackupFilesToFTP use it: one logged-in FTP session over a
// socket, with passive or active data connections. Error replies throw FtpServerError, a broken
// connection throws SocketError. Own code, written from those callers.
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace CleverComponents.InetSuite
{
    /// <summary>A command line the client sent.</summary>
    public class TcpTextEventArgs : EventArgs
    {
        internal TcpTextEventArgs(string text)
        {
            Text = text;
        }

        public string Text { get; private set; }
    }

    /// <summary>The lines of a reply the client received.</summary>
    public class TcpListEventArgs : EventArgs
    {
        internal TcpListEventArgs(ReplyLines list)
        {
            List = list;
        }

        public ReplyLines List { get; private set; }
    }

    /// <summary>Reply lines; ToString gives them as the server sent them.</summary>
    public class ReplyLines : StringCollection
    {
        public override string ToString()
        {
            return string.Join("\r\n", this.Cast<string>());
        }
    }

    /// <summary>Bytes moved so far in the current transfer.</summary>
    public class ProgressEventArgs : EventArgs
    {
        internal ProgressEventArgs(long bytesProceed)
        {
            BytesProceed = bytesProceed;
        }

        public long BytesProceed { get; private set; }
    }

    public class Ftp : IDisposable
    {
        private static readonly Encoding Utf8 = new UTF8Encoding(false);
        private static readonly System.Text.RegularExpressions.Regex ReplyStart = new System.Text.RegularExpressions.Regex(@"^\d{3}[ -]");
        private TcpClient _client;
        private Stream _stream;

        public Ftp()
        {
            Port = 21;
            TimeOut = 60000;
            BatchSize = 8192;
            PassiveMode = true;
        }

        public event EventHandler<TcpTextEventArgs> CommandSent;
        public event EventHandler<TcpListEventArgs> ResponseReceived;
        public event EventHandler<ProgressEventArgs> Progress;

        public string Server { get; set; }
        public int Port { get; set; }
        public string UserName { get; set; }
        public string Password { get; set; }

        /// <summary>Socket timeout in milliseconds.</summary>
        public int TimeOut { get; set; }

        /// <summary>The buffer size of file transfers in bytes.</summary>
        public int BatchSize { get; set; }

        public bool PassiveMode { get; set; }

        /// <summary>When set, passive data connections go to this address instead of the one the server announces.</summary>
        public string ForcePassiveIp { get; set; }

        public bool Active
        {
            get { return _client != null; }
        }

        /// <summary>Connects, logs in and switches to binary transfers.</summary>
        public void Open()
        {
            Close();
            try
            {
                _client = new TcpClient();
                _client.ReceiveTimeout = TimeOut;
                _client.SendTimeout = TimeOut;
                _client.Connect(Server, Port);
                _stream = _client.GetStream();
            }
            catch (SocketException ex)
            {
                Drop();
                throw new SocketError(ex.Message, ex);
            }

            Check(ReadReply(), 2);
            Reply reply = Send("USER " + UserName);
            if (reply.Code == 331)
                reply = Send("PASS " + Password);
            Check(reply, 2);
            Command("TYPE I");
        }

        public void Close()
        {
            if (!Active)
                return;
            try
            {
                Send("QUIT");
            }
            catch (Exception)
            {
                // The session ends either way.
            }
            Drop();
        }

        public void Dispose()
        {
            Close();
        }

        public void Noop()
        {
            Command("NOOP");
        }

        public string CurrentDir
        {
            get
            {
                string text = Command("PWD").Text;
                int first = text.IndexOf('"');
                int last = text.LastIndexOf('"');
                return last > first ? text.Substring(first + 1, last - first - 1).Replace("\"\"", "\"") : text.Substring(4);
            }
        }

        public void ChangeCurrentDir(string path)
        {
            Command("CWD " + path);
        }

        public void MakeDir(string path)
        {
            Command("MKD " + path);
        }

        public void RemoveDir(string path)
        {
            Command("RMD " + path);
        }

        public void Delete(string path)
        {
            Command("DELE " + path);
        }

        public void Rename(string currentName, string newName)
        {
            Check(Send("RNFR " + currentName), 3);
            Command("RNTO " + newName);
        }

        /// <summary>The LIST lines of the current directory.</summary>
        public string[] GetList()
        {
            MemoryStream listing = new MemoryStream();
            Transfer("LIST", data => data.CopyTo(listing));
            return Utf8.GetString(listing.ToArray()).Split(new[] { "\r\n", "\n" }, StringSplitOptions.RemoveEmptyEntries);
        }

        public void GetFile(string path, Stream destination)
        {
            Transfer("RETR " + path, data => Copy(data, destination));
        }

        public void PutFile(Stream source, string path)
        {
            Transfer("STOR " + path, data => Copy(source, data));
        }

        private void Copy(Stream from, Stream to)
        {
            byte[] buffer = new byte[Math.Max(BatchSize, 4096)];
            long total = 0;
            int read;
            while ((read = from.Read(buffer, 0, buffer.Length)) > 0)
            {
                to.Write(buffer, 0, read);
                total += read;
                if (Progress != null)
                    Progress(this, new ProgressEventArgs(total));
            }
        }

        /// <summary>Opens a data connection, sends the command and runs <paramref name="work"/> on the data stream.</summary>
        private void Transfer(string command, Action<Stream> work)
        {
            try
            {
                Socket data;
                if (PassiveMode)
                {
                    IPEndPoint endPoint = ParsePassive(Command("PASV").Text);
                    data = new Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp);
                    data.ReceiveTimeout = TimeOut;
                    data.SendTimeout = TimeOut;
                    data.Connect(endPoint);
                    try
                    {
                        Check(Send(command), 1);
                    }
                    catch
                    {
                        data.Close();
                        throw;
                    }
                }
                else
                {
                    IPAddress local = ((IPEndPoint)_client.Client.LocalEndPoint).Address;
                    using (Socket listener = new Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp))
                    {
                        listener.Bind(new IPEndPoint(local, 0));
                        listener.Listen(1);
                        int port = ((IPEndPoint)listener.LocalEndPoint).Port;
                        Command("PORT " + string.Join(",", local.GetAddressBytes()) + "," + (port >> 8) + "," + (port & 0xFF));
                        Check(Send(command), 1);
                        if (!listener.Poll(TimeOut * 1000, SelectMode.SelectRead))
                            throw new SocketError("The server did not open the data connection.", null);
                        data = listener.Accept();
                        data.ReceiveTimeout = TimeOut;
                        data.SendTimeout = TimeOut;
                    }
                }

                using (NetworkStream stream = new NetworkStream(data, true))
                    work(stream);
                Check(ReadReply(), 2);
            }
            catch (IOException ex)
            {
                Drop();
                throw new SocketError(ex.Message, ex);
            }
            catch (SocketException ex)
            {
                Drop();
                throw new SocketError(ex.Message, ex);
            }
        }

        private IPEndPoint ParsePassive(string text)
        {
            int open = text.IndexOf('(');
            int close = text.IndexOf(')', open + 1);
            int[] values = text.Substring(open + 1, close - open - 1).Split(',').Select(v => int.Parse(v.Trim(), CultureInfo.InvariantCulture)).ToArray();
            string host = string.IsNullOrEmpty(ForcePassiveIp) ? string.Join(".", values.Take(4)) : ForcePassiveIp;
            IPAddress address;
            if (!IPAddress.TryParse(host, out address))
                address = Dns.GetHostAddresses(host).First(a => a.AddressFamily == AddressFamily.InterNetwork);
            return new IPEndPoint(address, values[4] * 256 + values[5]);
        }

        private Reply Command(string command)
        {
            return Check(Send(command), 2);
        }

        private static Reply Check(Reply reply, int expectedClass)
        {
            if (reply.Code / 100 != expectedClass)
                throw new FtpServerError(reply.Text, reply.Code);
            return reply;
        }

        private Reply Send(string command)
        {
            if (!Active)
                throw new SocketError("Not connected.", null);
            try
            {
                byte[] bytes = Utf8.GetBytes(command + "\r\n");
                _stream.Write(bytes, 0, bytes.Length);
            }
            catch (IOException ex)
            {
                Drop();
                throw new SocketError(ex.Message, ex);
            }
            if (CommandSent != null)
                CommandSent(this, new TcpTextEventArgs(command));
            return ReadReply();
        }

        /// <summary>Reads one reply, multi-line replies included.</summary>
        private Reply ReadReply()
        {
            ReplyLines lines = new ReplyLines();
            try
            {
                // Lines without a reply code before the reply are kept but skipped.
                string line;
                do
                {
                    line = ReadLine();
                    lines.Add(line);
                } while (!ReplyStart.IsMatch(line));
                if (line[3] == '-')
                {
                    string end = line.Substring(0, 3) + " ";
                    do
                    {
                        line = ReadLine();
                        lines.Add(line);
                    } while (!line.StartsWith(end, StringComparison.Ordinal));
                }
            }
            catch (IOException ex)
            {
                Drop();
                throw new SocketError(ex.Message, ex);
            }

            if (ResponseReceived != null)
                ResponseReceived(this, new TcpListEventArgs(lines));

            string last = lines[lines.Count - 1];
            return new Reply(int.Parse(last.Substring(0, 3), CultureInfo.InvariantCulture), last.Length > 4 ? last.Substring(4) : string.Empty);
        }

        private string ReadLine()
        {
            MemoryStream line = new MemoryStream();
            int b;
            while ((b = _stream.ReadByte()) != '\n')
            {
                if (b == -1)
                    throw new IOException("The server closed the connection.");
                line.WriteByte((byte)b);
            }
            return Utf8.GetString(line.ToArray()).TrimEnd('\r');
        }

        private void Drop()
        {
            if (_client != null)
                _client.Close();
            _client = null;
            _stream = null;
        }

        private sealed class Reply
        {
            internal Reply(int code, string text)
            {
                Code = code;
                Text = text;
            }

            internal int Code { get; private set; }
            internal string Text { get; private set; }
        }
    }
}
