/*
 * Runs a transparent proxy that terminates TLS and forwards every request over plain HTTP to a
 * backend host and port taken from environment variables. Start builds the server and attaches a
 * request handler that rewrites the target URI and adds client address and scheme headers. It then
 * checks the required variables and picks one certificate for the listening endpoint. On Unix that
 * certificate is a configured PFX or a per-port PFX created with openssl when missing. Finally it
 * starts listening and parks the calling thread forever. The response and certificate callbacks do
 * nothing.
 */
using System;
using System.Diagnostics;
using System.Linq;
using System.Net;
using System.Net.Security;
using System.Security.Authentication;
using System.Threading.Tasks;
using Titanium.Web.Proxy;
using Titanium.Web.Proxy.EventArguments;
using Titanium.Web.Proxy.Http;
using Titanium.Web.Proxy.Models;
using System.Security.Cryptography.X509Certificates;
using System.IO;
using Titanium.Web.Proxy.Network;

internal sealed class ProxyHost
{
    /// <summary>
    /// Backend port, shared by all requests; zero means not yet read, so it is filled on the first
    /// request.
    /// </summary>
    static int proxyPort;
    static string hostname;

    internal static void Start(string[] args)
    {
        var proxyServer = new ProxyServer(true, false, false);

        proxyServer.CertificateManager.CertificateEngine = CertificateEngine.BouncyCastle;

        proxyServer.BeforeRequest += (sender, e) =>
        {
            // Start has already checked that the variable is non-empty, so int.Parse fails here
            // only on non-numeric text.
            if (proxyPort == 0)
            {
                proxyPort = int.Parse(Environment.GetEnvironmentVariable("SOLNEZAPROXY_FORWARD_PORT"));
            }

            // If the variable is unset, hostname stays empty and is read again on the next
            // request.
            if (string.IsNullOrEmpty(hostname))
            {
                hostname = Environment.GetEnvironmentVariable("SOLNEZAPROXY_HOSTNAME");
            }

            // Headers hinzufügen
            e.HttpClient.Request.Headers.AddHeader("XFORWARDEDIP", e.ClientRemoteEndPoint.Address.ToString());
            // Scheme of the incoming URI, such as "https" when the client connected over TLS.
            e.HttpClient.Request.Headers.AddHeader("XFORWARDEDPROTO", e.HttpClient.Request.RequestUri.Scheme);

            // Baue die URI
            var uriBuilder = new UriBuilder();
            uriBuilder.Host = hostname;
            uriBuilder.Port = proxyPort;
            uriBuilder.Scheme = "http";
            uriBuilder.Path = e.HttpClient.Request.RequestUri.AbsolutePath;
            uriBuilder.Query = e.HttpClient.Request.RequestUri.Query;

            // Setze die URL auf eine spezifische Adresse
            e.HttpClient.Request.RequestUriString = uriBuilder.ToString();
            // Url holds only the path and query, the form sent on the request line.
            e.HttpClient.Request.Url = uriBuilder.Uri.PathAndQuery;

            // The handlers do no asynchronous work, so they return completed tasks.
            return Task.FromResult(0);
        };

        // 需要修改 Response 的话启用这个回调函数(用完关闭掉)
        proxyServer.BeforeResponse += (sender, e) =>
        {
            return Task.FromResult(0);
        };

        // 这个事件在验证远程监听证书的有效性后出发.
        proxyServer.ServerCertificateValidationCallback += (sender, e) =>
        {
            return Task.FromResult(0);
        };

        // 这个事件选择客户端连接到远端
        // 服务端需要权限时才会触发这个事件.
        proxyServer.ClientCertificateSelectionCallback += (obj, arg) =>
        {
            return Task.FromResult(0);
        };

        var explicitEndPointPort = Environment.GetEnvironmentVariable("SOLNEZAPROXY_PORT");
        if (string.IsNullOrEmpty(explicitEndPointPort))
            throw new Exception("Missing SOLNEZAPROXY_PORT environment variable");

        // Checked here so that a missing forward port stops startup instead of failing on the
        // first request.
        if (string.IsNullOrEmpty(Environment.GetEnvironmentVariable("SOLNEZAPROXY_FORWARD_PORT")))
            throw new Exception("missing SOLNEZAPROXY_FORWARD_PORT environment variable");

        var explicitPort = int.Parse(explicitEndPointPort);

        // Listens on all interfaces and decrypts TLS with the certificate assigned below.
        var explicitEndPoint = new TransparentProxyEndPoint(
            ipAddress: IPAddress.Any,
            port: explicitPort,
            decryptSsl: true);

        if (Environment.OSVersion.Platform == PlatformID.Unix)
        {
            var certPath = Environment.GetEnvironmentVariable("SOLNEZAPROXY_CERTIFICATE");

            // Whatever extension the variable has, its .pfx sibling is loaded, so /certs/site.pem
            // means /certs/site.pfx.
            if (!string.IsNullOrEmpty(certPath) && File.Exists(Path.ChangeExtension(certPath, ".pfx")))
            {
                explicitEndPoint.GenericCertificate = new X509Certificate2(Path.GetFullPath(Path.ChangeExtension(certPath, ".pfx")));
            }
            else
            {
                // One file per listening port, so port 8443 uses /var/www/.kestrel/https/8443.pfx.
                var certPath2 = string.Format("/var/www/.kestrel/https/{0}.pfx", explicitPort);

                if (!File.Exists(certPath2))
                {
                    using (var process = new Process())
                    {
                        process.StartInfo.FileName = "/usr/bin/openssl";
                        // Exports the PEM, read relative to the working directory, into PKCS#12 at
                        // the per-port path.
                        process.StartInfo.Arguments = string.Format("pkcs12 -export -out {0} -in ./.kestrel/https/SolneZaXsp.ReverseProxy.dll.pem -keyex -CSP \"Microsoft Enhanced Cryptographic Provider v1.0\" -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1 -passout pass:", certPath2);

                        process.Start();
                        // Waits until openssl exits so the file exists before loading; the exit
                        // code is not read, so a failed export shows up only when the file is
                        // loaded.
                        process.WaitForExit();
                    }
                }

                explicitEndPoint.GenericCertificate = new X509Certificate2(@certPath2);
            }
        }
        else
        {
            explicitEndPoint.GenericCertificate = new X509Certificate2(@"C:\Users\service\.kestrel\https\SolneZaXsp.ReverseProxy.dll.pfx");
        }

        proxyServer.AddEndPoint(explicitEndPoint);
        proxyServer.Start();

        // Lists the active endpoints.
        foreach (var endPoint in proxyServer.ProxyEndPoints)
            Console.WriteLine("Listening on '{0}' endpoint at Ip {1} and port: {2} ",
                endPoint.GetType().Name, endPoint.IpAddress, endPoint.Port);

        // Start returns once the server is listening; sleeping keeps the process alive so the
        // proxy keeps serving.
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite);
    }
}
