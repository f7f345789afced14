// Replacement for the OpenGSQ game-server query library, written from its caller (219 QueryProtocols/Scum.vb:
// New Scum(host, port, timeout), GetStatus(Nothing) as a task that the caller starts and waits for).
// A SCUM server is a Steam game server: this client asks it directly on its query port with the Steam
// server query A2S_INFO over UDP (answering a challenge when the server sends one) and reads name,
// players, maximum players, password flag and version from the answer. A2S_INFO carries no game time,
// so Time stays 0. No master server is asked, so no outside address is used.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading.Tasks;

namespace OpenGSQ.Responses.Scum
{
    public class Status
    {
        public string Ip { get; set; } = string.Empty;
        public int Port { get; set; }
        public string Name { get; set; } = string.Empty;
        public int NumPlayers { get; set; }
        public int MaxPlayers { get; set; }
        public int Time { get; set; }
        public bool Password { get; set; }
        public string Version { get; set; } = string.Empty;
    }
}

namespace OpenGSQ.Protocols
{
    using OpenGSQ.Responses.Scum;

    public class Scum
    {
        private const byte InfoRequest = 0x54;   // 'T'
        private const byte InfoResponse = 0x49;  // 'I'
        private const byte ChallengeResponse = 0x41; // 'A'

        private readonly string _host;
        private readonly int _port;
        private readonly int _timeout;

        public Scum(string host, int port, int timeout = 5000)
        {
            _host = host;
            _port = port;
            _timeout = timeout;
        }

        /// <summary>
        /// Returns a task, not yet started, that gets the server's status. When a list of statuses
        /// is given, the server's entry is taken from it instead of asking the server.
        /// </summary>
        public Task<Status> GetStatus(List<Status> masterServers = null)
        {
            return new Task<Status>(() => masterServers != null ? FindIn(masterServers) : QueryInfo());
        }

        private Status FindIn(List<Status> statuses)
        {
            IPAddress address = Resolve();
            Status status = statuses.FirstOrDefault(s => s.Ip == address.ToString() && s.Port == _port);
            if (status == null) throw new InvalidOperationException($"Server {address}:{_port} is not in the list.");
            return status;
        }

        private IPAddress Resolve()
        {
            if (IPAddress.TryParse(_host, out IPAddress address)) return address;
            return Dns.GetHostAddresses(_host).First(a => a.AddressFamily == AddressFamily.InterNetwork);
        }

        private Status QueryInfo()
        {
            IPAddress address = Resolve();
            using (var udp = new UdpClient(address.AddressFamily))
            {
                udp.Client.ReceiveTimeout = _timeout;
                udp.Connect(address, _port);
                byte[] request = Request(null);
                udp.Send(request, request.Length);
                var remote = new IPEndPoint(IPAddress.Any, 0);
                byte[] answer = udp.Receive(ref remote);
                if (answer.Length >= 9 && answer[4] == ChallengeResponse)
                {
                    request = Request(answer.Skip(5).Take(4).ToArray());
                    udp.Send(request, request.Length);
                    answer = udp.Receive(ref remote);
                }
                var status = Parse(answer);
                status.Ip = address.ToString();
                status.Port = _port;
                return status;
            }
        }

        // FF FF FF FF 'T' "Source Engine Query\0" [challenge]
        private static byte[] Request(byte[] challenge)
        {
            var request = new List<byte> { 0xFF, 0xFF, 0xFF, 0xFF, InfoRequest };
            request.AddRange(Encoding.ASCII.GetBytes("Source Engine Query\0"));
            if (challenge != null) request.AddRange(challenge);
            return request.ToArray();
        }

        private static Status Parse(byte[] answer)
        {
            var reader = new BinaryReader(new MemoryStream(answer));
            if (reader.ReadInt32() != -1 || reader.ReadByte() != InfoResponse)
                throw new InvalidDataException("The server did not answer with server information.");
            reader.ReadByte(); // protocol
            var status = new Status { Name = ReadString(reader) };
            ReadString(reader); // map
            ReadString(reader); // folder
            ReadString(reader); // game
            reader.ReadInt16(); // app id
            status.NumPlayers = reader.ReadByte();
            status.MaxPlayers = reader.ReadByte();
            reader.ReadByte(); // bots
            reader.ReadByte(); // server type
            reader.ReadByte(); // environment
            status.Password = reader.ReadByte() == 1;
            reader.ReadByte(); // VAC
            status.Version = ReadString(reader);
            return status;
        }

        private static string ReadString(BinaryReader reader)
        {
            var bytes = new List<byte>();
            byte b;
            while ((b = reader.ReadByte()) != 0) bytes.Add(b);
            return Encoding.UTF8.GetString(bytes.ToArray());
        }
    }
}
