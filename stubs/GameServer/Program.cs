// Stand-in for a game's dedicated server. A game's server is a host program that is not rebuilt here; this
// plain program is what the seeded game definition ("Generic Game Server") launches, so that the control
// panel's service jobs (start, stop, status, console, log viewer, config file, maps, query status) have
// something real to act on. It stays up until told to quit, writes a log (logs/server.log in its folder),
// reads console commands from its standard input and answers the query protocol the game definition names,
// the Steam server query (A2S_INFO, A2S_PLAYER, A2S_RULES over UDP), on its port. It holds the same port
// for TCP too, as a game server's RCON listener would, but serves nothing there.
// Settings: server.cfg in its folder ("key value" lines: hostname, map, maxplayers, port, ip, password),
// then the command line (-ip, -port, -maxplayers, -hostname, +map) over them. Maps are maps/<name>.map.
// Console commands: status, say <text>, map <name>, maps, quit (also exit, stop).
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace GameServer
{
    public static class Program
    {
        private static readonly Dictionary<string, string> Settings = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase)
        {
            { "hostname", "Generic Game Server" }, { "map", "default" }, { "maxplayers", "16" },
            { "port", "27015" }, { "ip", "0.0.0.0" }, { "password", "" }
        };
        private static readonly object LogLock = new object();
        private static readonly int Challenge = new Random().Next(1, int.MaxValue);
        private static string _logFile;

        public static int Main(string[] args)
        {
            string folder = Environment.CurrentDirectory;
            string configFile = Path.Combine(folder, "server.cfg");
            if (File.Exists(configFile))
            {
                foreach (string line in File.ReadAllLines(configFile))
                {
                    string text = line.Trim();
                    if (text.Length == 0 || text.StartsWith("//") || text.StartsWith("#")) continue;
                    string[] parts = text.Split(new[] { ' ', '\t' }, 2, StringSplitOptions.RemoveEmptyEntries);
                    Settings[parts[0]] = parts.Length > 1 ? parts[1].Trim().Trim('"') : string.Empty;
                }
            }
            for (int i = 0; i + 1 < args.Length; i++)
            {
                if (args[i].StartsWith("-") || args[i].StartsWith("+")) Settings[args[i].Substring(1)] = args[++i];
            }

            Directory.CreateDirectory(Path.Combine(folder, "logs"));
            _logFile = Path.Combine(folder, "logs", "server.log");

            UdpClient query;
            try
            {
                var endPoint = new IPEndPoint(IPAddress.Parse(Settings["ip"]), int.Parse(Settings["port"]));
                new TcpListener(endPoint).Start();
                query = new UdpClient(endPoint);
            }
            catch (SocketException ex)
            {
                Log("Could not bind {0}:{1}: {2}", Settings["ip"], Settings["port"], ex.Message);
                return 1;
            }
            new Thread(() => AnswerQueries(query)) { IsBackground = true }.Start();
            Log("Server \"{0}\" started on {1}:{2}, map {3}, {4} slots", Settings["hostname"], Settings["ip"], Settings["port"], Settings["map"], Settings["maxplayers"]);

            string command;
            // Without standard input (end of file) the server stays up until its process is ended.
            while ((command = Console.ReadLine()) != null)
            {
                if (!RunCommand(command.Trim())) return 0;
            }
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }

        private static bool RunCommand(string command)
        {
            if (command.Length == 0) return true;
            string[] parts = command.Split(new[] { ' ' }, 2);
            string argument = parts.Length > 1 ? parts[1].Trim() : string.Empty;
            Log("Console: {0}", command);
            switch (parts[0].ToLowerInvariant())
            {
                case "quit":
                case "exit":
                case "stop":
                    Log("Server stopped");
                    return false;
                case "status":
                    Log("hostname: {0} map: {1} players: 0/{2} port: {3}", Settings["hostname"], Settings["map"], Settings["maxplayers"], Settings["port"]);
                    break;
                case "say":
                    Log("Server: {0}", argument);
                    break;
                case "maps":
                    Log("Maps: {0}", string.Join(" ", MapNames()));
                    break;
                case "map":
                    if (MapNames().Contains(argument, StringComparer.OrdinalIgnoreCase))
                    {
                        Settings["map"] = argument;
                        Log("Changed map to {0}", argument);
                    }
                    else
                    {
                        Log("Unknown map {0}", argument);
                    }
                    break;
                default:
                    Log("Unknown command {0}", parts[0]);
                    break;
            }
            return true;
        }

        private static IEnumerable<string> MapNames()
        {
            string maps = Path.Combine(Environment.CurrentDirectory, "maps");
            IEnumerable<string> files = Directory.Exists(maps) ? Directory.GetFiles(maps, "*.map").Select(Path.GetFileNameWithoutExtension) : Enumerable.Empty<string>();
            return files.Concat(new[] { "default" }).Distinct(StringComparer.OrdinalIgnoreCase);
        }

        private static void Log(string format, params object[] values)
        {
            string line = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " " + string.Format(format, values);
            lock (LogLock)
            {
                File.AppendAllText(_logFile ?? "server.log", line + Environment.NewLine);
                Console.WriteLine(line);
            }
        }

        private static void AnswerQueries(UdpClient query)
        {
            while (true)
            {
                IPEndPoint remote = new IPEndPoint(IPAddress.Any, 0);
                byte[] request;
                try
                {
                    request = query.Receive(ref remote);
                }
                catch (SocketException)
                {
                    continue;
                }
                if (request.Length < 5 || BitConverter.ToInt32(request, 0) != -1) continue;
                byte[] answer = Answer(request);
                if (answer != null) query.Send(answer, answer.Length, remote);
            }
        }

        /// <summary>A2S_INFO is answered at once; A2S_PLAYER and A2S_RULES only with this server's challenge.</summary>
        private static byte[] Answer(byte[] request)
        {
            byte type = request[4];
            if (type != 0x54 && type != 0x55 && type != 0x56) return null;
            var answer = new List<byte> { 0xFF, 0xFF, 0xFF, 0xFF };
            if (type != 0x54 && (request.Length < 9 || BitConverter.ToInt32(request, 5) != Challenge))
            {
                answer.Add(0x41);
                answer.AddRange(BitConverter.GetBytes(Challenge));
                return answer.ToArray();
            }
            switch (type)
            {
                case 0x54:
                    answer.AddRange(new byte[] { 0x49, 17 });
                    AddString(answer, Settings["hostname"]);
                    AddString(answer, Settings["map"]);
                    AddString(answer, "generic");
                    AddString(answer, "Generic Game Server");
                    answer.AddRange(new byte[] { 0, 0, 0, (byte)Math.Min(255, int.Parse(Settings["maxplayers"])), 0, (byte)'d', (byte)'l',
                        (byte)(string.IsNullOrEmpty(Settings["password"]) ? 0 : 1), 0 });
                    AddString(answer, "1.0");
                    break;
                case 0x55:
                    answer.AddRange(new byte[] { 0x44, 0 });
                    break;
                default:
                    answer.Add(0x45);
                    answer.AddRange(BitConverter.GetBytes((ushort)Settings.Count(s => s.Key != "password")));
                    foreach (KeyValuePair<string, string> setting in Settings.Where(s => s.Key != "password"))
                    {
                        AddString(answer, setting.Key);
                        AddString(answer, setting.Value);
                    }
                    break;
            }
            return answer.ToArray();
        }

        private static void AddString(List<byte> data, string text)
        {
            data.AddRange(Encoding.UTF8.GetBytes(text));
            data.Add(0);
        }
    }
}
