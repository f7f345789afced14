using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading.Tasks;
using Xunit;

namespace SolneZa.Tests
{
    public class ProxyHostTests
    {
        private static int FreePort()
        {
            var listener = new TcpListener(IPAddress.Loopback, 0);
            listener.Start();
            int port = ((IPEndPoint)listener.LocalEndpoint).Port;
            listener.Stop();
            return port;
        }

        private static void Run(string file, string arguments, string directory)
        {
            var info = new ProcessStartInfo(file, arguments) { WorkingDirectory = directory, UseShellExecute = false, RedirectStandardError = true };
            using (Process process = Process.Start(info))
            {
                process.StandardError.ReadToEnd();
                process.WaitForExit();
                Assert.Equal(0, process.ExitCode);
            }
        }

        // The proxy, started as its own program, reads its certificate from the .pfx that
        // SOLNEZAPROXY_CERTIFICATE names in another folder than the one it starts in, takes TLS on SOLNEZAPROXY_PORT and sends the request on to the HTTP site at
        // SOLNEZAPROXY_HOSTNAME:SOLNEZAPROXY_FORWARD_PORT with the forwarded-IP and protocol headers.
        [Fact]
        public async Task ForwardsTlsRequestToSiteWithForwardedHeaders()
        {
            string directory = Path.Combine(Path.GetTempPath(), "proxyhost-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(Path.Combine(directory, "certs"));
            Run("/usr/bin/openssl", "req -x509 -newkey rsa:2048 -nodes -subj /CN=localhost -days 2 -keyout key.pem -out cert.pem", directory);
            Run("/usr/bin/openssl", "pkcs12 -export -in cert.pem -inkey key.pem -out certs/site.pfx -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1 -passout pass:", directory);

            int proxyPort = FreePort();
            int sitePort = FreePort();
            var site = new HttpListener();
            site.Prefixes.Add("http://localhost:" + sitePort + "/");
            site.Start();
            Task<HttpListenerContext> received = site.GetContextAsync();

            string exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SolneZaXsp.ReverseProxy.exe");
            var info = new ProcessStartInfo("mono", "\"" + exe + "\"") { WorkingDirectory = directory, UseShellExecute = false, RedirectStandardOutput = true };
            info.EnvironmentVariables["SOLNEZAPROXY_PORT"] = proxyPort.ToString();
            info.EnvironmentVariables["SOLNEZAPROXY_HOSTNAME"] = "localhost";
            info.EnvironmentVariables["SOLNEZAPROXY_FORWARD_PORT"] = sitePort.ToString();
            info.EnvironmentVariables["SOLNEZAPROXY_CERTIFICATE"] = Path.Combine(directory, "certs", "site.pfx");
            Process proxy = Process.Start(info);
            try
            {
                Assert.StartsWith("Listening on 'TransparentProxyEndPoint'", proxy.StandardOutput.ReadLine());

                var request = (HttpWebRequest)WebRequest.Create("https://localhost:" + proxyPort + "/panel/page.aspx?id=7");
                request.ServerCertificateValidationCallback = (sender, certificate, chain, errors) => true;
                request.Proxy = null;
                Task<WebResponse> answer = request.GetResponseAsync();

                Assert.Same(received, await Task.WhenAny(received, Task.Delay(30000)));
                HttpListenerContext context = await received;
                Assert.Equal("/panel/page.aspx?id=7", context.Request.RawUrl);
                Assert.Equal("127.0.0.1", context.Request.Headers["XFORWARDEDIP"]);
                Assert.Equal("https", context.Request.Headers["XFORWARDEDPROTO"]);
                using (var writer = new StreamWriter(context.Response.OutputStream)) writer.Write("site");

                using (var response = (HttpWebResponse)await answer)
                using (var reader = new StreamReader(response.GetResponseStream()))
                    Assert.Equal("site", reader.ReadToEnd());
            }
            finally
            {
                if (!proxy.HasExited) proxy.Kill();
                proxy.WaitForExit();
                site.Stop();
                Directory.Delete(directory, true);
            }
        }
    }
}
