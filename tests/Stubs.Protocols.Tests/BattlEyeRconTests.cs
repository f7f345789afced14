// Tests of the BattleNET replacement (BattlEye RCon over UDP) against a local responder.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using BattleNET;
using Xunit;

namespace Stubs.Protocols.Tests
{
    public class BattlEyeRconTests
    {
        // A minimal BattlEye RCon server: checks each packet's checksum, answers the login, answers
        // "players" in two parts and sends one server message.
        private sealed class Responder : IDisposable
        {
            private readonly UdpClient _udp = new UdpClient(new IPEndPoint(IPAddress.Loopback, 0));
            private readonly string _password;
            public readonly List<string> Commands = new List<string>();
            public int BadChecksums;
            public bool MessageAcknowledged;

            public Responder(string password)
            {
                _password = password;
                new Thread(Run) { IsBackground = true }.Start();
            }

            public int Port => ((IPEndPoint)_udp.Client.LocalEndPoint).Port;

            private static byte[] Packet(byte type, params byte[] payload)
            {
                byte[] body = new byte[] { 0xFF, type }.Concat(payload).ToArray();
                return new byte[] { (byte)'B', (byte)'E' }.Concat(BitConverter.GetBytes(Crc(body))).Concat(body).ToArray();
            }

            private static uint Crc(byte[] data)
            {
                uint crc = 0xFFFFFFFF;
                foreach (byte b in data)
                {
                    crc ^= b;
                    for (int k = 0; k < 8; k++) crc = (crc & 1) != 0 ? (crc >> 1) ^ 0xEDB88320 : crc >> 1;
                }
                return ~crc;
            }

            private void Run()
            {
                try
                {
                    while (true)
                    {
                        var remote = new IPEndPoint(IPAddress.Any, 0);
                        byte[] packet = _udp.Receive(ref remote);
                        byte[] body = packet.Skip(6).ToArray();
                        if (BitConverter.ToUInt32(packet, 2) != Crc(body)) { BadChecksums++; continue; }
                        byte type = body[1];
                        byte[] payload = body.Skip(2).ToArray();
                        byte[] reply;
                        if (type == 0x00)
                        {
                            bool ok = Encoding.UTF8.GetString(payload) == _password;
                            reply = Packet(0x00, (byte)(ok ? 1 : 0));
                            _udp.Send(reply, reply.Length, remote);
                            if (ok)
                            {
                                reply = Packet(0x02, new byte[] { 0 }.Concat(Encoding.UTF8.GetBytes("RCon admin #0 logged in")).ToArray());
                                _udp.Send(reply, reply.Length, remote);
                            }
                        }
                        else if (type == 0x01)
                        {
                            byte sequence = payload[0];
                            Commands.Add(Encoding.UTF8.GetString(payload, 1, payload.Length - 1));
                            reply = Packet(0x01, new byte[] { sequence, 0x00, 2, 1 }.Concat(Encoding.UTF8.GetBytes("(1 players)")).ToArray());
                            _udp.Send(reply, reply.Length, remote);
                            reply = Packet(0x01, new byte[] { sequence, 0x00, 2, 0 }.Concat(Encoding.UTF8.GetBytes("Players on server: ")).ToArray());
                            _udp.Send(reply, reply.Length, remote);
                        }
                        else if (type == 0x02 && payload.Length == 1)
                        {
                            MessageAcknowledged = true;
                        }
                    }
                }
                catch (Exception)
                {
                }
            }

            public void Dispose() => _udp.Close();
        }

        [Fact]
        public void LoginAndCommand_ReturnServerMessagesAndJoinedAnswer()
        {
            using (var server = new Responder("secret"))
            {
                var client = new BattlEyeClient(new BattlEyeLoginCredentials(IPAddress.Loopback, server.Port, "secret"));
                var messages = new List<string>();
                client.BattlEyeMessageReceived += args => { lock (messages) messages.Add(args.Message); };

                Assert.Equal(BattlEyeConnectionResult.Success, client.Connect());
                client.SendCommand("players", true);
                DateTime deadline = DateTime.UtcNow.AddSeconds(5);
                while (client.CommandQueue > 0 && DateTime.UtcNow < deadline) Thread.Sleep(20);
                Thread.Sleep(200);
                client.Disconnect();

                Assert.Equal(new[] { "players" }, server.Commands);
                Assert.Equal(0, server.BadChecksums);
                Assert.True(server.MessageAcknowledged);
                lock (messages)
                {
                    Assert.Contains("RCon admin #0 logged in", messages);
                    Assert.Contains("Players on server: (1 players)", messages);
                }
            }
        }

        [Fact]
        public void Login_WithWrongPassword_IsRefused()
        {
            using (var server = new Responder("secret"))
            {
                var client = new BattlEyeClient(new BattlEyeLoginCredentials(IPAddress.Loopback, server.Port, "wrong"));
                Assert.Equal(BattlEyeConnectionResult.InvalidLogin, client.Connect());
                Assert.Equal(-1, client.SendCommand("players", true));
            }
        }
    }
}
