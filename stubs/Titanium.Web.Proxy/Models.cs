// Replacement for the Titanium.Web.Proxy library, written from its caller (238 ProxyHost.cs): the
// types that caller names. The proxy itself is in ProxyServer.cs.
using System;
using System.Collections.Generic;
using System.Net;
using System.Security.Cryptography.X509Certificates;
using System.Threading.Tasks;
using Titanium.Web.Proxy.Http;

namespace Titanium.Web.Proxy
{
    public delegate Task AsyncEventHandler<TEventArgs>(object sender, TEventArgs e);
}

namespace Titanium.Web.Proxy.Network
{
    public enum CertificateEngine
    {
        BouncyCastle,
        DefaultWindows
    }

    /// <summary>Kept as set: every client gets the endpoint's GenericCertificate, none is made per host.</summary>
    public class CertificateManager
    {
        public CertificateEngine CertificateEngine { get; set; }
    }
}

namespace Titanium.Web.Proxy.Models
{
    public abstract class ProxyEndPoint
    {
        protected ProxyEndPoint(IPAddress ipAddress, int port, bool decryptSsl)
        {
            IpAddress = ipAddress;
            Port = port;
            DecryptSsl = decryptSsl;
        }

        public IPAddress IpAddress { get; }
        public int Port { get; internal set; }
        public bool DecryptSsl { get; }
    }

    /// <summary>
    /// An endpoint that clients reach directly (not as a configured proxy). With decryptSsl, a
    /// client that opens with a TLS handshake is answered with GenericCertificate; others speak plain HTTP.
    /// </summary>
    public class TransparentProxyEndPoint : ProxyEndPoint
    {
        public TransparentProxyEndPoint(IPAddress ipAddress, int port, bool decryptSsl = true)
            : base(ipAddress, port, decryptSsl)
        {
        }

        public X509Certificate2 GenericCertificate { get; set; }
    }
}

namespace Titanium.Web.Proxy.Http
{
    public class HeaderCollection : IEnumerable<KeyValuePair<string, string>>
    {
        private readonly List<KeyValuePair<string, string>> _headers = new List<KeyValuePair<string, string>>();

        public void AddHeader(string name, string value) => _headers.Add(new KeyValuePair<string, string>(name, value));

        public string GetFirstHeader(string name)
        {
            foreach (var header in _headers)
                if (string.Equals(header.Key, name, StringComparison.OrdinalIgnoreCase)) return header.Value;
            return null;
        }

        public IEnumerator<KeyValuePair<string, string>> GetEnumerator() => _headers.GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class Request
    {
        public string Method { get; set; }
        public string HttpVersion { get; set; }
        public HeaderCollection Headers { get; } = new HeaderCollection();

        /// <summary>The address the request is sent to; the caller may change it.</summary>
        public string RequestUriString { get; set; }

        public Uri RequestUri => new Uri(RequestUriString);

        /// <summary>Path and query as they go on the request line.</summary>
        public string Url { get; set; }

        public byte[] Body { get; set; }
    }

    public class Response
    {
        public int StatusCode { get; set; }
        public string StatusDescription { get; set; }
        public HeaderCollection Headers { get; } = new HeaderCollection();
    }

    public class HttpWebClient
    {
        public Request Request { get; } = new Request();
        public Response Response { get; } = new Response();
    }
}

namespace Titanium.Web.Proxy.EventArguments
{
    public class SessionEventArgs : EventArgs
    {
        internal SessionEventArgs(IPEndPoint clientRemoteEndPoint)
        {
            ClientRemoteEndPoint = clientRemoteEndPoint;
        }

        public HttpWebClient HttpClient { get; } = new HttpWebClient();
        public IPEndPoint ClientRemoteEndPoint { get; }
    }

    /// <summary>For TLS towards the server; the forwarding here raises it for https targets.</summary>
    public class CertificateValidationEventArgs : EventArgs
    {
        public X509Certificate Certificate { get; internal set; }
        public X509Chain Chain { get; internal set; }
        public System.Net.Security.SslPolicyErrors SslPolicyErrors { get; internal set; }
        public bool IsValid { get; set; }
    }

    /// <summary>Never raised: the forwarding here presents no client certificate.</summary>
    public class CertificateSelectionEventArgs : EventArgs
    {
        public X509Certificate ClientCertificate { get; set; }
    }
}
