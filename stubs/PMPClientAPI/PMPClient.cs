// Stand-in for the native PMP client library (a COM component that can't be had here): a managed
// client that talks a line protocol over TCP to the feed stand-in in stubs/Backend.
//   to the feed:   OPEN user password | SUB topic fidJson | UNSUB topic fidJson | QUERY topic fidJson
//   from the feed: OPENED sessionID connectionID | MSG errorCode topic block...
// Fields are separated by tabs and escaped as URI data; a block is the topic followed by
// &fid=value pairs. The address comes as http://host:port; no SSL is spoken.
namespace PMPClientAPILib
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Net.Sockets;
    using System.Text;
    using System.Threading;

    public class clientClass : client
    {
        private readonly string user;
        private readonly string password;
        private readonly List<string> requests = new List<string>();
        private TcpClient socket;
        private StreamWriter writer;

        public clientClass(string user, string password)
        {
            this.user = user;
            this.password = password;
        }

        public OpenParam OpenParam { get; } = new OpenParam();
        public bool IsOpenned => socket != null;
        public event _IClientEvents_OnMessageEventHandler OnMessage;
        public event _IClientEvents_OnCloseEventHandler OnClose;

        public ErrorCode Open()
        {
            // Opening an open client drops the old connection and answers ALOPEN, so that the
            // caller's retry opens a new one (the program's second order-feed login does this).
            if (socket != null)
            {
                Close();
                return new Error(pmpErrorCode.ALOPEN);
            }
            try
            {
                Uri address = new Uri(OpenParam.ServerAddress);
                TcpClient tcp = new TcpClient(address.Host, address.Port);
                StreamReader reader = new StreamReader(tcp.GetStream(), Encoding.UTF8);
                writer = new StreamWriter(tcp.GetStream(), new UTF8Encoding(false)) { AutoFlush = true };
                writer.WriteLine(Line("OPEN", user, password));
                string[] reply = Split(reader.ReadLine());
                if (reply.Length < 3 || reply[0] != "OPENED")
                {
                    tcp.Close();
                    return new Error(pmpErrorCode.CONNECTFAIL);
                }
                OpenParam.SessionID = reply[1];
                OpenParam.ConnectionID = reply[2];
                socket = tcp;
                new Thread(() => Receive(tcp, reader)) { IsBackground = true }.Start();
                return null;
            }
            catch (Exception)
            {
                return new Error(pmpErrorCode.CONNECTFAIL);
            }
        }

        public void Close()
        {
            TcpClient tcp = socket;
            socket = null;
            if (tcp != null) tcp.Close();
        }

        public void Terminate()
        {
            Close();
            OnMessage = null;
            OnClose = null;
        }

        public ErrorCode AddSubscribeRequest(string topicName, bool subscribe, string fidJson)
        {
            lock (requests) requests.Add(Line(subscribe ? "SUB" : "UNSUB", topicName, fidJson));
            return null;
        }

        public ErrorCode AddQueryRequest(string topicName, int start, int count, string fidJson)
        {
            lock (requests) requests.Add(Line("QUERY", topicName, fidJson));
            return null;
        }

        /// <summary>Sends every queued request in one write.</summary>
        public ErrorCode SubmitRequest()
        {
            string batch;
            lock (requests)
            {
                batch = string.Concat(requests.ConvertAll(r => r + "\n"));
                requests.Clear();
            }
            try
            {
                if (socket == null) return new Error(pmpErrorCode.NOTOPEN);
                writer.Write(batch);
                return null;
            }
            catch (Exception)
            {
                return new Error(pmpErrorCode.NOTOPEN);
            }
        }

        private void Receive(TcpClient tcp, StreamReader reader)
        {
            try
            {
                string line;
                while ((line = reader.ReadLine()) != null)
                {
                    string[] parts = line.Split('\t');
                    if (parts[0] == "MSG" && parts.Length >= 3) OnMessage?.Invoke(this, new Message(parts));
                }
            }
            catch (Exception)
            {
            }
            // A close asked for by Close is not reported; one from the other side is.
            if (socket != tcp) return;
            socket = null;
            OnClose?.Invoke(this, new Error(pmpErrorCode.NOTOPEN));
        }

        private static string Line(params string[] fields) => string.Join("\t", Array.ConvertAll(fields, f => Uri.EscapeDataString(f ?? "")));

        private static string[] Split(string line) => Array.ConvertAll((line ?? "").Split('\t'), Uri.UnescapeDataString);

        private class Message : ClientMessage
        {
            private readonly List<TopicRecord> data = new List<TopicRecord>();
            private int next;

            public Message(string[] parts)
            {
                int code = int.Parse(parts[1]);
                ErrorCode = code == 0 ? null : new Error((pmpErrorCode)code);
                TopicName = Uri.UnescapeDataString(parts[2]);
                for (int i = 3; i < parts.Length; i++)
                {
                    string[] pairs = parts[i].Split('&');
                    TopicRecord record = new TopicRecord { Name = Uri.UnescapeDataString(pairs[0]) };
                    for (int j = 1; j < pairs.Length; j++)
                    {
                        string[] pair = pairs[j].Split('=');
                        record.Fields.Append(Uri.UnescapeDataString(pair[0]), Uri.UnescapeDataString(pair[1]));
                    }
                    data.Add(record);
                }
            }

            public ErrorCode ErrorCode { get; }
            public string TopicName { get; }
            public TopicData GetFirstData() { next = 0; return GetNextData(); }
            public TopicData GetNextData() => next < data.Count ? data[next++] : null;
        }
    }
}
