// Replacement for the Titanium.Web.Proxy server, written from its caller (238 ProxyHost.cs), on .NET's
// own TcpListener, SslStream and HttpWebRequest. Each endpoint listens on TCP; a client that opens
// with a TLS handshake is answered with the endpoint's certificate. Each HTTP/1.x request on the
// connection is read (body by Content-Length or chunked), BeforeRequest lets the caller change it, it
// is sent on to Request.RequestUriString, BeforeResponse is raised, and the answer is written back.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Security;
using System.Net.Sockets;
using System.Security.Authentication;
using System.Text;
using System.Threading;
using Titanium.Web.Proxy.EventArguments;
using Titanium.Web.Proxy.Http;
using Titanium.Web.Proxy.Models;
using Titanium.Web.Proxy.Network;

namespace Titanium.Web.Proxy
{
    public class ProxyServer
    {
        // Headers that belong to one connection and are not sent on.
        private static readonly HashSet<string> HopHeaders = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        {
            "Connection", "Keep-Alive", "Proxy-Connection", "Transfer-Encoding", "Content-Length", "Expect", "Upgrade", "TE", "Trailer", "Host"
        };

        private readonly List<ProxyEndPoint> _endPoints = new List<ProxyEndPoint>();
        private readonly List<TcpListener> _listeners = new List<TcpListener>();

        public ProxyServer(bool userTrustRootCertificate = true, bool machineTrustRootCertificate = false, bool trustRootCertificateAsAdmin = false)
        {
        }

        public CertificateManager CertificateManager { get; } = new CertificateManager();

        public IEnumerable<ProxyEndPoint> ProxyEndPoints => _endPoints;

        public event AsyncEventHandler<SessionEventArgs> BeforeRequest;
        public event AsyncEventHandler<SessionEventArgs> BeforeResponse;
        public event AsyncEventHandler<CertificateValidationEventArgs> ServerCertificateValidationCallback;
        public event AsyncEventHandler<CertificateSelectionEventArgs> ClientCertificateSelectionCallback;

        public void AddEndPoint(ProxyEndPoint endPoint) => _endPoints.Add(endPoint);

        public void Start()
        {
            foreach (ProxyEndPoint endPoint in _endPoints)
            {
                var listener = new TcpListener(endPoint.IpAddress, endPoint.Port);
                listener.Start();
                endPoint.Port = ((IPEndPoint)listener.LocalEndpoint).Port;
                _listeners.Add(listener);
                ProxyEndPoint current = endPoint;
                new Thread(() => AcceptLoop(listener, current)) { IsBackground = true, Name = "Proxy " + endPoint.Port }.Start();
            }
        }

        public void Stop()
        {
            foreach (TcpListener listener in _listeners) listener.Stop();
            _listeners.Clear();
        }

        private void AcceptLoop(TcpListener listener, ProxyEndPoint endPoint)
        {
            while (true)
            {
                TcpClient client;
                try
                {
                    client = listener.AcceptTcpClient();
                }
                catch (Exception)
                {
                    return;
                }
                ThreadPool.QueueUserWorkItem(_ => Serve(client, endPoint));
            }
        }

        private void Serve(TcpClient client, ProxyEndPoint endPoint)
        {
            using (client)
            {
                try
                {
                    var remote = (IPEndPoint)client.Client.RemoteEndPoint;
                    Stream stream = client.GetStream();
                    var reader = new PeekStream(stream);
                    string scheme = "http";
                    var transparent = endPoint as TransparentProxyEndPoint;
                    if (endPoint.DecryptSsl && transparent?.GenericCertificate != null && reader.PeekByte() == 0x16)
                    {
                        var ssl = new SslStream(reader, false);
                        ssl.AuthenticateAsServer(transparent.GenericCertificate, false, SslProtocols.Tls | SslProtocols.Tls11 | SslProtocols.Tls12, false);
                        stream = ssl;
                        reader = new PeekStream(ssl);
                        scheme = "https";
                    }
                    while (HandleRequest(reader, stream, remote, scheme, endPoint))
                    {
                    }
                }
                catch (Exception)
                {
                    // The client went away or sent something that is not HTTP: drop the connection.
                }
            }
        }

        // Returns whether the connection stays open for another request.
        private bool HandleRequest(PeekStream input, Stream output, IPEndPoint remote, string scheme, ProxyEndPoint endPoint)
        {
            string requestLine = input.ReadLine();
            if (string.IsNullOrEmpty(requestLine)) return false;
            string[] parts = requestLine.Split(' ');
            if (parts.Length < 3) return false;

            var session = new SessionEventArgs(remote);
            Request request = session.HttpClient.Request;
            request.Method = parts[0];
            request.Url = parts[1];
            request.HttpVersion = parts[2];
            string line;
            while (!string.IsNullOrEmpty(line = input.ReadLine()))
            {
                int colon = line.IndexOf(':');
                if (colon > 0) request.Headers.AddHeader(line.Substring(0, colon).Trim(), line.Substring(colon + 1).Trim());
            }
            string host = request.Headers.GetFirstHeader("Host") ?? endPoint.IpAddress + ":" + endPoint.Port;
            request.RequestUriString = request.Url.StartsWith("/") ? scheme + "://" + host + request.Url : request.Url;
            if (string.Equals(request.Headers.GetFirstHeader("Expect"), "100-continue", StringComparison.OrdinalIgnoreCase))
            {
                byte[] goOn = Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue\r\n\r\n");
                output.Write(goOn, 0, goOn.Length);
            }
            request.Body = ReadBody(input, request.Headers);
            bool keepAlive = !string.Equals(request.Headers.GetFirstHeader("Connection"), "close", StringComparison.OrdinalIgnoreCase)
                             && request.HttpVersion != "HTTP/1.0";

            Raise(BeforeRequest, session);
            HttpWebResponse response = Forward(request);
            using (response)
            {
                Response answer = session.HttpClient.Response;
                answer.StatusCode = (int)response.StatusCode;
                answer.StatusDescription = response.StatusDescription;
                foreach (string name in response.Headers.AllKeys)
                {
                    if (HopHeaders.Contains(name)) continue;
                    foreach (string value in HeaderValues(response.Headers, name))
                        answer.Headers.AddHeader(name, value);
                }
                Raise(BeforeResponse, session);

                long length = response.ContentLength;
                bool noBody = request.Method == "HEAD" || answer.StatusCode == 204 || answer.StatusCode == 304 || answer.StatusCode < 200;
                if (!noBody && length < 0) keepAlive = false;

                var head = new StringBuilder();
                head.Append("HTTP/1.1 ").Append(answer.StatusCode).Append(' ').Append(answer.StatusDescription).Append("\r\n");
                foreach (var header in answer.Headers) head.Append(header.Key).Append(": ").Append(header.Value).Append("\r\n");
                if (length >= 0) head.Append("Content-Length: ").Append(length).Append("\r\n");
                head.Append(keepAlive ? "Connection: keep-alive\r\n" : "Connection: close\r\n").Append("\r\n");
                byte[] headBytes = Encoding.ASCII.GetBytes(head.ToString());
                output.Write(headBytes, 0, headBytes.Length);
                if (!noBody)
                {
                    using (Stream body = response.GetResponseStream()) body.CopyTo(output);
                }
                output.Flush();
            }
            return keepAlive;
        }

        private HttpWebResponse Forward(Request request)
        {
            var web = (HttpWebRequest)WebRequest.Create(request.RequestUriString);
            web.Method = request.Method;
            web.AllowAutoRedirect = false;
            web.Proxy = null;
            web.ServicePoint.Expect100Continue = false;
            web.ServerCertificateValidationCallback = ValidateServerCertificate;
            foreach (var header in request.Headers)
            {
                if (HopHeaders.Contains(header.Key)) continue;
                switch (header.Key.ToLowerInvariant())
                {
                    case "accept": web.Accept = header.Value; break;
                    case "content-type": web.ContentType = header.Value; break;
                    case "user-agent": web.UserAgent = header.Value; break;
                    case "referer": web.Referer = header.Value; break;
                    case "date": break;
                    case "if-modified-since":
                        if (DateTime.TryParse(header.Value, out DateTime since)) web.IfModifiedSince = since;
                        break;
                    case "range":
                        AddRange(web, header.Value);
                        break;
                    default: web.Headers.Add(header.Key, header.Value); break;
                }
            }
            if (request.Body != null && request.Body.Length > 0)
            {
                web.ContentLength = request.Body.Length;
                using (Stream upload = web.GetRequestStream()) upload.Write(request.Body, 0, request.Body.Length);
            }
            try
            {
                return (HttpWebResponse)web.GetResponse();
            }
            catch (WebException ex) when (ex.Response is HttpWebResponse errorResponse)
            {
                return errorResponse;
            }
        }

        // The header collection splits values at commas, also inside a cookie's Expires date: a part
        // of Set-Cookie whose first segment holds no "=" is joined back to the cookie before it.
        private static IEnumerable<string> HeaderValues(WebHeaderCollection headers, string name)
        {
            string[] values = headers.GetValues(name) ?? new string[0];
            if (!string.Equals(name, "Set-Cookie", StringComparison.OrdinalIgnoreCase)) return values;
            var cookies = new List<string>();
            foreach (string value in values)
            {
                if (cookies.Count > 0 && !value.Split(';')[0].Contains("="))
                    cookies[cookies.Count - 1] += ", " + value.TrimStart();
                else
                    cookies.Add(value.Trim());
            }
            return cookies;
        }

        // "bytes=a-b", "bytes=a-" or "bytes=-n"; other forms are not sent on.
        private static void AddRange(HttpWebRequest web, string value)
        {
            if (!value.StartsWith("bytes=", StringComparison.OrdinalIgnoreCase)) return;
            string[] range = value.Substring(6).Split('-');
            if (range.Length != 2) return;
            if (range[0].Length == 0 && long.TryParse(range[1], out long last)) web.AddRange(-last);
            else if (long.TryParse(range[0], out long from))
            {
                if (long.TryParse(range[1], out long to)) web.AddRange(from, to);
                else web.AddRange(from);
            }
        }

        private bool ValidateServerCertificate(object sender, System.Security.Cryptography.X509Certificates.X509Certificate certificate,
            System.Security.Cryptography.X509Certificates.X509Chain chain, SslPolicyErrors errors)
        {
            var args = new CertificateValidationEventArgs { Certificate = certificate, Chain = chain, SslPolicyErrors = errors, IsValid = errors == SslPolicyErrors.None };
            Raise(ServerCertificateValidationCallback, args);
            return args.IsValid;
        }

        private void Raise<T>(AsyncEventHandler<T> handlers, T args)
        {
            if (handlers == null) return;
            foreach (AsyncEventHandler<T> handler in handlers.GetInvocationList().Cast<AsyncEventHandler<T>>())
                handler(this, args)?.Wait();
        }

        private static byte[] ReadBody(PeekStream input, HeaderCollection headers)
        {
            var body = new MemoryStream();
            if (string.Equals(headers.GetFirstHeader("Transfer-Encoding"), "chunked", StringComparison.OrdinalIgnoreCase))
            {
                while (true)
                {
                    string sizeLine = input.ReadLine();
                    int size = Convert.ToInt32(sizeLine.Split(';')[0].Trim(), 16);
                    if (size == 0)
                    {
                        while (!string.IsNullOrEmpty(input.ReadLine())) { }
                        break;
                    }
                    input.CopyExactly(body, size);
                    input.ReadLine();
                }
            }
            else if (long.TryParse(headers.GetFirstHeader("Content-Length"), out long length) && length > 0)
            {
                input.CopyExactly(body, length);
            }
            return body.ToArray();
        }

        /// <summary>A read-only stream with one buffer, for reading header lines and peeking the first byte.</summary>
        private sealed class PeekStream : Stream
        {
            private readonly Stream _inner;
            private readonly byte[] _buffer = new byte[8192];
            private int _position;
            private int _count;

            public PeekStream(Stream inner)
            {
                _inner = inner;
            }

            private bool Fill()
            {
                if (_position < _count) return true;
                _position = 0;
                _count = _inner.Read(_buffer, 0, _buffer.Length);
                return _count > 0;
            }

            public int PeekByte() => Fill() ? _buffer[_position] : -1;

            public string ReadLine()
            {
                var line = new StringBuilder();
                while (Fill())
                {
                    char c = (char)_buffer[_position++];
                    if (c == '\n') return line.ToString().TrimEnd('\r');
                    line.Append(c);
                }
                return line.Length > 0 ? line.ToString() : null;
            }

            public void CopyExactly(Stream target, long length)
            {
                while (length > 0)
                {
                    if (!Fill()) throw new EndOfStreamException();
                    int take = (int)Math.Min(length, _count - _position);
                    target.Write(_buffer, _position, take);
                    _position += take;
                    length -= take;
                }
            }

            public override int Read(byte[] buffer, int offset, int count)
            {
                if (!Fill()) return 0;
                int take = Math.Min(count, _count - _position);
                Buffer.BlockCopy(_buffer, _position, buffer, offset, take);
                _position += take;
                return take;
            }

            public override void Write(byte[] buffer, int offset, int count) => _inner.Write(buffer, offset, count);
            public override void Flush() => _inner.Flush();
            public override bool CanRead => true;
            public override bool CanSeek => false;
            public override bool CanWrite => _inner.CanWrite;
            public override long Length => throw new NotSupportedException();
            public override long Position { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
            public override long Seek(long offset, SeekOrigin origin) => throw new NotSupportedException();
            public override void SetLength(long value) => throw new NotSupportedException();
        }
    }
}
