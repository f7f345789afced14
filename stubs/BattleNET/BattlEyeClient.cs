// Replacement for the BattleNET BattlEye RCon client, written from its caller (215 rconClient.vb:
// log in, send one command, collect the messages that come back, disconnect). It speaks the BattlEye
// RCon protocol over UDP: every packet is "BE", a CRC32 of the rest, 0xFF, a type byte and the payload;
// type 0 logs in with the password, type 1 carries a command and its (possibly split) answer under a
// sequence number, type 2 is a server message that must be acknowledged. Answers and server messages
// are raised as BattlEyeMessageReceived. A command whose answer does not come within the timeout is
// dropped from the queue (packet loss).
using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace BattleNET
{
    public enum BattlEyeConnectionResult
    {
        Success,
        ConnectionFailed,
        InvalidLogin
    }

    public enum BattlEyeCommandResult
    {
        Success,
        NotConnected,
        Error
    }

    public class BattlEyeLoginCredentials
    {
        public BattlEyeLoginCredentials(IPAddress host, int port, string password)
        {
            Host = host;
            Port = port;
            Password = password;
        }

        public IPAddress Host { get; set; }
        public int Port { get; set; }
        public string Password { get; set; }
    }

    public class BattlEyeMessageEventArgs : EventArgs
    {
        public BattlEyeMessageEventArgs(string message, int id)
        {
            Message = message;
            Id = id;
        }

        public string Message { get; }

        /// <summary>Sequence number of the command answered, or -1 for a server message.</summary>
        public int Id { get; }
    }

    public delegate void BattlEyeMessageEventHandler(BattlEyeMessageEventArgs args);

    public class BattlEyeClient
    {
        private const byte LoginPacket = 0x00;
        private const byte CommandPacket = 0x01;
        private const byte ServerMessagePacket = 0x02;

        private readonly BattlEyeLoginCredentials _credentials;
        private readonly object _sync = new object();
        // Sequence number -> time sent, for commands still waiting for their answer.
        private readonly Dictionary<byte, DateTime> _pending = new Dictionary<byte, DateTime>();
        // Sequence number -> parts of a split answer received so far.
        private readonly Dictionary<byte, string[]> _parts = new Dictionary<byte, string[]>();
        private UdpClient _udp;
        private Thread _receiver;
        private volatile bool _connected;
        private byte _sequence;

        public BattlEyeClient(BattlEyeLoginCredentials credentials)
        {
            _credentials = credentials;
        }

        public event BattlEyeMessageEventHandler BattlEyeMessageReceived;

        /// <summary>Kept as set: a lost answer is dropped from the queue after the timeout either way.</summary>
        public bool ReconnectOnPacketLoss { get; set; }

        /// <summary>Milliseconds to wait for the login answer and for a command's answer.</summary>
        public int Timeout { get; set; } = 5000;

        public bool Connected => _connected;

        public int CommandQueue
        {
            get
            {
                lock (_sync)
                {
                    DateTime now = DateTime.UtcNow;
                    var lost = new List<byte>();
                    foreach (var entry in _pending)
                        if ((now - entry.Value).TotalMilliseconds > Timeout) lost.Add(entry.Key);
                    foreach (byte sequence in lost) _pending.Remove(sequence);
                    return _pending.Count;
                }
            }
        }

        public BattlEyeConnectionResult Connect()
        {
            try
            {
                _udp = new UdpClient(_credentials.Host.AddressFamily);
                _udp.Connect(_credentials.Host, _credentials.Port);
                _udp.Client.ReceiveTimeout = Timeout;
                Send(LoginPacket, Encoding.UTF8.GetBytes(_credentials.Password ?? string.Empty));

                DateTime deadline = DateTime.UtcNow.AddMilliseconds(Timeout);
                while (DateTime.UtcNow < deadline)
                {
                    byte[] payload = Receive(out byte type);
                    if (type == LoginPacket && payload != null && payload.Length >= 1)
                    {
                        if (payload[0] != 0x01)
                        {
                            Close();
                            return BattlEyeConnectionResult.InvalidLogin;
                        }
                        _connected = true;
                        _udp.Client.ReceiveTimeout = 500;
                        _receiver = new Thread(ReceiveLoop) { IsBackground = true, Name = "BattlEye receiver" };
                        _receiver.Start();
                        return BattlEyeConnectionResult.Success;
                    }
                }
            }
            catch (SocketException)
            {
            }
            Close();
            return BattlEyeConnectionResult.ConnectionFailed;
        }

        public int SendCommand(string command, bool log = true)
        {
            if (!_connected) return -1;
            byte sequence;
            lock (_sync)
            {
                sequence = _sequence++;
                _pending[sequence] = DateTime.UtcNow;
            }
            var payload = new List<byte> { sequence };
            payload.AddRange(Encoding.UTF8.GetBytes(command ?? string.Empty));
            try
            {
                Send(CommandPacket, payload.ToArray());
            }
            catch (SocketException)
            {
                lock (_sync) _pending.Remove(sequence);
                return -1;
            }
            return sequence;
        }

        public void Disconnect()
        {
            _connected = false;
            _receiver?.Join(2000);
            Close();
        }

        private void Close()
        {
            _connected = false;
            _udp?.Close();
            _udp = null;
        }

        private void ReceiveLoop()
        {
            while (_connected)
            {
                byte[] payload;
                byte type;
                try
                {
                    payload = Receive(out type);
                }
                catch (SocketException ex) when (ex.SocketErrorCode == SocketError.TimedOut)
                {
                    continue;
                }
                catch (Exception)
                {
                    break;
                }
                if (payload == null || payload.Length < 1) continue;

                byte sequence = payload[0];
                if (type == ServerMessagePacket)
                {
                    try { Send(ServerMessagePacket, new[] { sequence }); } catch (SocketException) { }
                    Raise(Encoding.UTF8.GetString(payload, 1, payload.Length - 1), -1);
                }
                else if (type == CommandPacket)
                {
                    OnCommandAnswer(sequence, payload);
                }
            }
        }

        // An answer is either the text itself or, when split, 0x00, the number of parts and the
        // index of this part before its text.
        private void OnCommandAnswer(byte sequence, byte[] payload)
        {
            string message;
            if (payload.Length >= 4 && payload[1] == 0x00)
            {
                int count = payload[2];
                int index = payload[3];
                string[] parts;
                lock (_sync)
                {
                    if (!_parts.TryGetValue(sequence, out parts)) _parts[sequence] = parts = new string[count];
                    if (index < count) parts[index] = Encoding.UTF8.GetString(payload, 4, payload.Length - 4);
                    if (Array.IndexOf(parts, null) >= 0) return;
                    _parts.Remove(sequence);
                }
                message = string.Concat(parts);
            }
            else
            {
                message = Encoding.UTF8.GetString(payload, 1, payload.Length - 1);
            }
            lock (_sync)
            {
                if (!_pending.Remove(sequence)) return;
            }
            Raise(message, sequence);
        }

        private void Raise(string message, int id)
        {
            BattlEyeMessageReceived?.Invoke(new BattlEyeMessageEventArgs(message, id));
        }

        private void Send(byte type, byte[] payload)
        {
            var body = new byte[payload.Length + 2];
            body[0] = 0xFF;
            body[1] = type;
            Buffer.BlockCopy(payload, 0, body, 2, payload.Length);
            uint crc = Crc32(body);
            var packet = new byte[body.Length + 6];
            packet[0] = (byte)'B';
            packet[1] = (byte)'E';
            BitConverter.GetBytes(crc).CopyTo(packet, 2); // little-endian
            body.CopyTo(packet, 6);
            _udp.Send(packet, packet.Length);
        }

        // Returns the payload of the next valid packet (null for one that is not), and its type.
        private byte[] Receive(out byte type)
        {
            var remote = new IPEndPoint(IPAddress.Any, 0);
            byte[] packet = _udp.Receive(ref remote);
            type = 0xFF;
            if (packet.Length < 8 || packet[0] != 'B' || packet[1] != 'E' || packet[6] != 0xFF) return null;
            var body = new byte[packet.Length - 6];
            Buffer.BlockCopy(packet, 6, body, 0, body.Length);
            if (BitConverter.ToUInt32(packet, 2) != Crc32(body)) return null;
            type = body[1];
            var payload = new byte[body.Length - 2];
            Buffer.BlockCopy(body, 2, payload, 0, payload.Length);
            return payload;
        }

        private static uint[] _crcTable;

        // CRC-32 (polynomial 0xEDB88320), as the protocol's checksum.
        internal static uint Crc32(byte[] data)
        {
            if (_crcTable == null)
            {
                var table = new uint[256];
                for (uint n = 0; n < 256; n++)
                {
                    uint c = n;
                    for (int k = 0; k < 8; k++) c = (c & 1) != 0 ? 0xEDB88320 ^ (c >> 1) : c >> 1;
                    table[n] = c;
                }
                _crcTable = table;
            }
            uint crc = 0xFFFFFFFF;
            foreach (byte b in data) crc = _crcTable[(crc ^ b) & 0xFF] ^ (crc >> 8);
            return crc ^ 0xFFFFFFFF;
        }
    }
}
