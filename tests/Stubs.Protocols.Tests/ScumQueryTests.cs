// Tests of the OpenGSQ replacement's SCUM status query (A2S_INFO over UDP) against a local responder.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using Xunit;

namespace Stubs.Protocols.Tests
{
    public class ScumQueryTests
    {
        private static byte[] InfoAnswer()
        {
            var answer = new List<byte> { 0xFF, 0xFF, 0xFF, 0xFF, 0x49, 17 };
            foreach (string text in new[] { "Island One", "Island", "scum", "SCUM" })
                answer.AddRange(Encoding.UTF8.GetBytes(text + "\0"));
            answer.AddRange(new byte[] { 0x3F, 0x0D });       // app id
            answer.AddRange(new byte[] { 12, 64, 0, (byte)'d', (byte)'l', 1, 1 }); // players, max, bots, type, env, password, VAC
            answer.AddRange(Encoding.UTF8.GetBytes("0.9.5\0"));
            return answer.ToArray();
        }

        [Fact]
        public void GetStatus_AnswersChallengeAndReadsServerInformation()
        {
            using (var server = new UdpClient(new IPEndPoint(IPAddress.Loopback, 0)))
            {
                int port = ((IPEndPoint)server.Client.LocalEndPoint).Port;
                byte[] challenge = { 1, 2, 3, 4 };
                var requests = new List<byte[]>();
                var responder = new Thread(() =>
                {
                    var remote = new IPEndPoint(IPAddress.Any, 0);
                    byte[] first = server.Receive(ref remote);
                    requests.Add(first);
                    byte[] challengeAnswer = new byte[] { 0xFF, 0xFF, 0xFF, 0xFF, 0x41 }.Concat(challenge).ToArray();
                    server.Send(challengeAnswer, challengeAnswer.Length, remote);
                    byte[] second = server.Receive(ref remote);
                    requests.Add(second);
                    byte[] info = InfoAnswer();
                    server.Send(info, info.Length, remote);
                }) { IsBackground = true };
                responder.Start();

                var task = new OpenGSQ.Protocols.Scum("127.0.0.1", port, 5000).GetStatus(null);
                task.Start();
                task.Wait();
                var status = task.Result;

                Assert.Equal("Island One", status.Name);
                Assert.Equal(12, status.NumPlayers);
                Assert.Equal(64, status.MaxPlayers);
                Assert.True(status.Password);
                Assert.Equal("0.9.5", status.Version);
                Assert.Equal(challenge, requests[1].Skip(requests[1].Length - 4).ToArray());
            }
        }

        [Fact]
        public void GetStatus_FailsWhenNoServerAnswers()
        {
            using (var silent = new UdpClient(new IPEndPoint(IPAddress.Loopback, 0)))
            {
                int port = ((IPEndPoint)silent.Client.LocalEndPoint).Port;
                var task = new OpenGSQ.Protocols.Scum("127.0.0.1", port, 300).GetStatus(null);
                task.Start();
                Assert.ThrowsAny<AggregateException>(() => task.Wait());
            }
        }
    }
}
