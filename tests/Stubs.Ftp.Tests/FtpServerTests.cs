using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using CleverComponents.InetSuite;
using Xunit;

namespace SolneZa.Tests
{
    /// <summary>
    /// Runs the FTP server stand-in on a local port with handlers shaped like 213's ServiceV2 and
    /// VirtualFileHandlerV2 (login through Authenticate, files through the file events under a
    /// virtual root), and talks to it with real FTP clients.
    /// </summary>
    public class FtpServerTests : IDisposable
    {
        private const string VirtualRoot = "/.vroot/";
        private readonly string _folder = Path.Combine(Path.GetTempPath(), "ftptest-" + Guid.NewGuid().ToString("N"));
        private readonly FtpServer _server = new FtpServer();
        private readonly int _port;

        public FtpServerTests()
        {
            Directory.CreateDirectory(_folder);
            TcpListener probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            _port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();

            _server.ServerName = "Test FTP";
            _server.CharSet = "UTF-8";
            _server.LocalBinding = "127.0.0.1";
            _server.Port = _port;
            _server.RootDir = null;
            _server.SessionTimeOut = 30000;
            _server.Authenticate += (s, e) =>
            {
                e.Handled = true;
                e.IsAuthorized = e.UserName == "alice" && e.Password == "secret";
                if (e.IsAuthorized)
                    e.Account = new FtpUserAccountItem(e.UserName, e.Password, e.UserName, VirtualRoot, FtpServerPermissions.All);
            };
            _server.CommandReceived += (s, e) =>
            {
                if (e.CommandParams.Command == "CWD" && !Directory.Exists(Real(VirtualRoot + e.CommandParams.Parameters)))
                    throw new FtpServerError("The system cannot find the path specified.", 550);
            };
            _server.GetFileList += (s, e) =>
            {
                string real = Real(e.PathName + "/" + e.FileMask);
                if (e.FileMask.Length > 0)
                {
                    if (File.Exists(real))
                        e.FileList.Add(Info(new FileInfo(real)));
                }
                else if (Directory.Exists(real))
                {
                    foreach (FileSystemInfo info in new DirectoryInfo(real).GetFileSystemInfos())
                        e.FileList.Add(Info(info));
                }
                e.Success = e.FileList.Count > 0 || (e.FileMask.Length == 0 && Directory.Exists(real));
            };
            _server.GetFile += (s, e) =>
            {
                e.Stream = new FileStream(Real(e.FileName), FileMode.Open, FileAccess.Read, FileShare.ReadWrite);
                e.Success = true;
            };
            _server.PutFile += (s, e) =>
            {
                e.Stream = new FileStream(Real(e.FileName), e.Overwrite ? FileMode.Create : FileMode.OpenOrCreate, FileAccess.Write, FileShare.Read);
                e.Success = true;
            };
            _server.CreateDir += (s, e) =>
            {
                Directory.CreateDirectory(Real(e.Name));
                e.Success = true;
            };
            _server.Delete += (s, e) =>
            {
                if (File.Exists(Real(e.Name)))
                    File.Delete(Real(e.Name));
                else
                    Directory.Delete(Real(e.Name));
                e.Success = true;
            };
            _server.Rename += (s, e) =>
            {
                File.Move(Real(e.CurrentName), Real(e.NewName));
                e.Success = true;
            };
            _server.Start();
        }

        public void Dispose()
        {
            _server.Stop();
            Directory.Delete(_folder, true);
        }

        /// <summary>The real path of a full path the server hands to the events.</summary>
        private string Real(string fullPath)
        {
            string relative = fullPath.Replace('\\', '/');
            relative = relative.Substring(relative.IndexOf(VirtualRoot.TrimEnd('/'), StringComparison.Ordinal) + VirtualRoot.Length - 1);
            return Path.Combine(_folder, relative.Trim('/'));
        }

        private static FtpFileInfo Info(FileSystemInfo info)
        {
            FtpFileInfo item = new FtpFileInfo();
            item.FileName = info.Name;
            item.IsDirectory = info is DirectoryInfo;
            item.Size = info is FileInfo ? ((FileInfo)info).Length : 0;
            item.ModifiedDate = info.LastWriteTime;
            return item;
        }

        private FtpWebRequest Request(string path, string method, string password)
        {
            FtpWebRequest request = (FtpWebRequest)WebRequest.Create("ftp://127.0.0.1:" + _port + path);
            request.Method = method;
            request.Credentials = new NetworkCredential("alice", password);
            request.UsePassive = true;
            request.UseBinary = true;
            request.KeepAlive = false;
            return request;
        }

        [Fact]
        public void FtpWebRequest_UploadsListsAndDownloads()
        {
            byte[] content = Encoding.UTF8.GetBytes("save game data");
            FtpWebRequest upload = Request("/save.dat", WebRequestMethods.Ftp.UploadFile, "secret");
            using (Stream stream = upload.GetRequestStream())
                stream.Write(content, 0, content.Length);
            using (upload.GetResponse())
            {
            }
            Assert.Equal(content, File.ReadAllBytes(Path.Combine(_folder, "save.dat")));

            string listing;
            using (WebResponse response = Request("/", WebRequestMethods.Ftp.ListDirectoryDetails, "secret").GetResponse())
            using (StreamReader reader = new StreamReader(response.GetResponseStream()))
                listing = reader.ReadToEnd();
            FtpFileInfo entry = new FtpFileInfo();
            entry.Parse(listing.Split('\n').First(l => l.Contains("save.dat")));
            Assert.Equal(content.Length, entry.Size);
            Assert.False(entry.IsDirectory);

            using (WebResponse response = Request("/save.dat", WebRequestMethods.Ftp.DownloadFile, "secret").GetResponse())
            using (MemoryStream downloaded = new MemoryStream())
            {
                response.GetResponseStream().CopyTo(downloaded);
                Assert.Equal(content, downloaded.ToArray());
            }
        }

        [Fact]
        public void FtpWebRequest_WrongPasswordIsRefused()
        {
            WebException error = Assert.Throws<WebException>(() => Request("/", WebRequestMethods.Ftp.ListDirectory, "wrong").GetResponse().Close());
            Assert.Equal(FtpStatusCode.NotLoggedIn, ((FtpWebResponse)error.Response).StatusCode);
        }

        /// <summary>The client calls of 223 FileProviders/FtpServer: create a folder path where
        /// CWD fails, upload, list and parse, download, rename, delete.</summary>
        [Fact]
        public void Client_ManagesFilesAsTheFileProviderDoes()
        {
            using (Ftp ftp = new Ftp())
            {
                ftp.Server = "127.0.0.1";
                ftp.Port = _port;
                ftp.UserName = "alice";
                ftp.Password = "secret";
                ftp.PassiveMode = true;
                ftp.Open();

                FtpServerError missing = Assert.Throws<FtpServerError>(() => ftp.ChangeCurrentDir("/maps"));
                Assert.Equal(550, missing.ErrorCode);
                ftp.MakeDir("/maps");
                ftp.ChangeCurrentDir("/maps");
                Assert.Equal("/maps", ftp.CurrentDir);

                ftp.PutFile(new MemoryStream(Encoding.UTF8.GetBytes("map one")), "/maps/a.map");
                FtpFileInfo file = new FtpFileInfo();
                file.Parse(ftp.GetList().Single());
                Assert.Equal("a.map", file.FileName);
                Assert.Equal(7, file.Size);

                ftp.Rename("/maps/a.map", "/maps/b.map");
                MemoryStream copy = new MemoryStream();
                ftp.GetFile("/maps/b.map", copy);
                Assert.Equal("map one", Encoding.UTF8.GetString(copy.ToArray()));

                ftp.Delete("/maps/b.map");
                Assert.Empty(Directory.GetFiles(Path.Combine(_folder, "maps")));
            }
        }
    }
}
