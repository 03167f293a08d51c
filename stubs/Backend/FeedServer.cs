// Stand-in for the price feeds and the order-notification feed (a vendor's servers that can't be
// had here). It speaks the line protocol of stubs/PMPClientAPI/PMPClient.cs, keeps the last field
// values per topic, answers subscribe, unsubscribe and query, and pushes every published update to
// the topic's subscribers. A tick is published from the shell with one plain line:
//   PUB \RealTime\HKFE\HSI P11=25000 P17=120 P201=15/12/2026%2010:00:00
// (values URI-escaped; several records may share one line: P11=1 P17=2 P11=3 P17=4 gives two).
namespace Backend
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Linq;
    using System.Net;
    using System.Net.Sockets;
    using System.Text;
    using System.Text.RegularExpressions;
    using System.Threading;

    public class FeedServer
    {
        private const int ALSUBSCRIBE = 2, FINISHED = 11;
        private readonly TcpListener listener;
        private readonly Dictionary<string, Dictionary<string, string>> last = new Dictionary<string, Dictionary<string, string>>();
        private readonly List<Connection> connections = new List<Connection>();
        private int connectionCount;

        /// <summary>Every published record with the time it came, oldest first.</summary>
        private readonly List<Tick> Ticks = new List<Tick>();

        public FeedServer(int port)
        {
            listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Port = ((IPEndPoint)listener.LocalEndpoint).Port;
            new Thread(Accept) { IsBackground = true }.Start();
        }

        public int Port { get; }

        /// <summary>Answers a connection whose first line is an HTTP request (the web services share the port).</summary>
        public Action<Stream, StreamReader, string> Http;

        /// <summary>Stores the fields as the topic's last values and pushes them to its subscribers.</summary>
        public void Publish(string topic, IList<KeyValuePair<string, string>> fields)
        {
            lock (last)
            {
                if (!last.ContainsKey(topic)) last[topic] = new Dictionary<string, string>();
                foreach (KeyValuePair<string, string> field in fields) last[topic][field.Key] = field.Value;
                Ticks.Add(new Tick { Topic = topic, Time = DateTime.Now, Fields = fields.ToList() });
                foreach (Connection c in connections.Where(c => c.Topics.ContainsKey(topic)))
                {
                    HashSet<string> fids = c.Topics[topic];
                    List<KeyValuePair<string, string>> asked = fields.Where(f => fids.Count == 0 || fids.Contains(f.Key)).ToList();
                    if (asked.Count > 0) c.Send(0, topic, asked);
                }
            }
        }

        private void Accept()
        {
            while (true)
            {
                TcpClient tcp = listener.AcceptTcpClient();
                new Thread(() => Serve(tcp)) { IsBackground = true }.Start();
            }
        }

        private void Serve(TcpClient tcp)
        {
            Connection c = new Connection(tcp);
            try
            {
                StreamReader reader = new StreamReader(tcp.GetStream(), Encoding.UTF8);
                string line;
                while ((line = reader.ReadLine()) != null)
                {
                    if (Http != null && line.Contains(" HTTP/"))
                    {
                        Http(tcp.GetStream(), reader, line);
                        break;
                    }
                    if (line.StartsWith("PUB "))
                    {
                        string[] words = line.Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
                        Publish(words[1], words.Skip(2).Select(w => w.Split(new[] { '=' }, 2))
                            .Select(p => new KeyValuePair<string, string>(p[0], p.Length > 1 ? Uri.UnescapeDataString(p[1]) : "")).ToList());
                        continue;
                    }
                    string[] parts = Array.ConvertAll(line.Split('\t'), Uri.UnescapeDataString);
                    string topic = parts.Length > 1 ? parts[1] : "";
                    HashSet<string> fids = new HashSet<string>(Regex.Matches(parts.Length > 2 ? parts[2] : "", "\"([^\"]+)\"")
                        .Cast<Match>().Select(m => m.Groups[1].Value).Where(f => f != "fids"));
                    switch (parts[0])
                    {
                        case "OPEN":
                            int id = Interlocked.Increment(ref connectionCount);
                            c.Send("OPENED\t" + Guid.NewGuid().ToString("N") + "\t" + id);
                            lock (last) connections.Add(c);
                            break;
                        case "SUB":
                            c.Send(ALSUBSCRIBE, topic, null);
                            lock (last)
                            {
                                c.Topics[topic] = fids;
                                SendCurrent(c, topic, fids);
                            }
                            break;
                        case "UNSUB":
                            lock (last) c.Topics.Remove(topic);
                            break;
                        case "QUERY":
                            lock (last) SendCurrent(c, topic, fids);
                            c.Send(FINISHED, topic, null);
                            break;
                    }
                }
            }
            catch (Exception)
            {
            }
            lock (last) connections.Remove(c);
            tcp.Close();
        }

        /// <summary>Sends the topic's last values of the asked fids as one record, in field number order.</summary>
        private void SendCurrent(Connection c, string topic, HashSet<string> fids)
        {
            if (!last.ContainsKey(topic)) return;
            List<KeyValuePair<string, string>> values = last[topic].Where(f => fids.Count == 0 || fids.Contains(f.Key))
                .OrderBy(f => int.TryParse(f.Key.Substring(1), out int n) ? n : int.MaxValue).ToList();
            if (values.Count > 0) c.Send(0, topic, values);
        }

        /// <summary>The ticks published on the symbol's topics, oldest first.</summary>
        public List<Tick> TicksOf(string symbol)
        {
            lock (last) return Ticks.Where(t => t.Topic.EndsWith("\\" + symbol)).ToList();
        }

        public class Tick
        {
            public string Topic;
            public DateTime Time;
            public List<KeyValuePair<string, string>> Fields;
        }

        private class Connection
        {
            private readonly StreamWriter writer;
            public readonly Dictionary<string, HashSet<string>> Topics = new Dictionary<string, HashSet<string>>();

            public Connection(TcpClient tcp)
            {
                writer = new StreamWriter(tcp.GetStream(), new UTF8Encoding(false)) { AutoFlush = true };
            }

            public void Send(int code, string topic, IList<KeyValuePair<string, string>> fields)
            {
                string line = "MSG\t" + code + "\t" + Uri.EscapeDataString(topic);
                if (fields != null)
                    line += "\t" + Uri.EscapeDataString(topic) + string.Concat(fields.Select(f => "&" + Uri.EscapeDataString(f.Key) + "=" + Uri.EscapeDataString(f.Value)));
                Send(line);
            }

            public void Send(string line)
            {
                try
                {
                    lock (writer) writer.WriteLine(line);
                }
                catch (Exception)
                {
                }
            }
        }
    }
}
