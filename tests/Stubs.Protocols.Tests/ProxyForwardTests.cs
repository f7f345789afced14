// Test of the Titanium.Web.Proxy replacement: a request to the endpoint is rewritten in BeforeRequest
// (as 238 ProxyHost does), sent on to a local HTTP server, and its answer comes back to the client.
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using Titanium.Web.Proxy;
using Titanium.Web.Proxy.Models;
using Xunit;

namespace Stubs.Protocols.Tests
{
    public class ProxyForwardTests
    {
        private static int FreePort()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            return port;
        }

        [Fact]
        public void Request_IsRewrittenForwardedAndAnswered()
        {
            int backendPort = FreePort();
            var backend = new HttpListener();
            backend.Prefixes.Add($"http://127.0.0.1:{backendPort}/");
            backend.Start();
            string seenPath = null, seenHeader = null, seenBody = null;
            var serve = Task.Run(() =>
            {
                HttpListenerContext context = backend.GetContext();
                seenPath = context.Request.Url.PathAndQuery;
                seenHeader = context.Request.Headers["XFORWARDEDPROTO"];
                using (var reader = new StreamReader(context.Request.InputStream)) seenBody = reader.ReadToEnd();
                byte[] answer = Encoding.UTF8.GetBytes("forwarded");
                context.Response.StatusCode = 201;
                context.Response.OutputStream.Write(answer, 0, answer.Length);
                context.Response.Close();
            });

            var proxy = new ProxyServer(true, false, false);
            proxy.BeforeRequest += (sender, e) =>
            {
                var request = e.HttpClient.Request;
                request.Headers.AddHeader("XFORWARDEDPROTO", request.RequestUri.Scheme);
                var target = new UriBuilder("http", "127.0.0.1", backendPort, request.RequestUri.AbsolutePath) { Query = request.RequestUri.Query.TrimStart('?') };
                request.RequestUriString = target.ToString();
                request.Url = target.Uri.PathAndQuery;
                return Task.FromResult(0);
            };
            var endPoint = new TransparentProxyEndPoint(IPAddress.Loopback, 0, decryptSsl: true);
            proxy.AddEndPoint(endPoint);
            proxy.Start();
            try
            {
                var client = (HttpWebRequest)WebRequest.Create($"http://127.0.0.1:{endPoint.Port}/panel/page.aspx?id=7");
                client.Method = "POST";
                client.Proxy = null;
                byte[] body = Encoding.UTF8.GetBytes("a=1");
                client.ContentLength = body.Length;
                using (Stream upload = client.GetRequestStream()) upload.Write(body, 0, body.Length);
                using (var response = (HttpWebResponse)client.GetResponse())
                using (var reader = new StreamReader(response.GetResponseStream()))
                {
                    Assert.Equal(HttpStatusCode.Created, response.StatusCode);
                    Assert.Equal("forwarded", reader.ReadToEnd());
                }
                Assert.True(serve.Wait(5000));
                Assert.Equal("/panel/page.aspx?id=7", seenPath);
                Assert.Equal("http", seenHeader);
                Assert.Equal("a=1", seenBody);
            }
            finally
            {
                proxy.Stop();
                backend.Stop();
            }
        }
    }
}
