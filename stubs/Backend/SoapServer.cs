// Stand-in for the broker's web services (the quote service JALTALIXService.asmx, the trading
// services RM.asmx and FFRM.asmx) and the guide page /ats/fatsip.asp, which can't be had here.
// It answers, over plain HTTP on the feed's port, only the calls the program makes, computing
// each answer from the state loaded from backend.txt (see BackendData). A session is a cookie
// handed out at login; restarting the stand-in forgets them all.
namespace Backend
{
    using System;
    using System.Collections.Generic;
    using System.Globalization;
    using System.IO;
    using System.Linq;
    using System.Net.Sockets;
    using System.Security;
    using System.Text;
    using System.Xml;

    public class SoapServer
    {
        private readonly BackendData data;
        private readonly FeedServer feed;
        private readonly Dictionary<string, string> sessions = new Dictionary<string, string>();
        private readonly Dictionary<string, int> wrongPasswords = new Dictionary<string, int>();

        public SoapServer(BackendData data, FeedServer feed)
        {
            this.data = data;
            this.feed = feed;
            feed.Http = Serve;
        }

        /// <summary>Answers HTTP requests on one connection until it closes.</summary>
        private void Serve(Stream stream, StreamReader reader, string requestLine)
        {
            while (requestLine != null)
            {
                Dictionary<string, string> headers = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                string line;
                while (!string.IsNullOrEmpty(line = reader.ReadLine()))
                {
                    int colon = line.IndexOf(':');
                    if (colon > 0) headers[line.Substring(0, colon).Trim()] = line.Substring(colon + 1).Trim();
                }
                // Only a Content-Length body is read here, so a body sent with chunked transfer
                // encoding goes unread, while an HTTP/1.1 server has to accept chunked bodies.
                char[] body = new char[headers.TryGetValue("Content-Length", out string length) ? int.Parse(length) : 0];
                for (int read = 0; read < body.Length;) read += reader.Read(body, read, body.Length - read);
                string path = requestLine.Split(' ')[1];
                string cookie = headers.TryGetValue("Cookie", out string c) ? c.Split(';').Select(p => p.Trim()).FirstOrDefault(p => p.StartsWith("SID="))?.Substring(4) : null;
                string setCookie = null;
                string reply;
                string status = "200 OK";
                string type = "text/xml; charset=utf-8";
                if (path.EndsWith("/ats/fatsip.asp", StringComparison.OrdinalIgnoreCase))
                {
                    reply = string.Join("\r\n", data.Records("guide").First().Select(data.Self)) + "\r\n";
                    type = "text/plain";
                }
                else
                {
                    try
                    {
                        reply = Soap(new string(body), cookie, out setCookie);
                    }
                    catch (Exception e)
                    {
                        // An exception is answered with status 500 and the bare message as the
                        // body, still typed text/xml, rather than the soap:Fault envelope that an
                        // ASP.NET .asmx service sends when a call throws.
                        status = "500 Internal Server Error";
                        reply = e.Message;
                    }
                }
                byte[] bytes = Encoding.UTF8.GetBytes(reply);
                string head = "HTTP/1.1 " + status + "\r\nContent-Type: " + type + "\r\nContent-Length: " + bytes.Length + "\r\n"
                    + (setCookie != null ? "Set-Cookie: SID=" + setCookie + "; path=/\r\n" : "") + "\r\n";
                byte[] headBytes = Encoding.ASCII.GetBytes(head);
                stream.Write(headBytes, 0, headBytes.Length);
                stream.Write(bytes, 0, bytes.Length);
                stream.Flush();
                requestLine = reader.ReadLine();
            }
        }

        private string Soap(string body, string cookie, out string setCookie)
        {
            setCookie = null;
            XmlDocument request = new XmlDocument();
            request.LoadXml(body);
            XmlElement call = request.GetElementsByTagName("Body", "http://schemas.xmlsoap.org/soap/envelope/").Cast<XmlElement>().First()
                .ChildNodes.OfType<XmlElement>().First();
            Dictionary<string, string> args = call.ChildNodes.OfType<XmlElement>().ToDictionary(e => e.LocalName, e => e.InnerText);
            string result = Call(call.LocalName, args, cookie, ref setCookie);
            return "<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body>"
                + "<" + call.LocalName + "Response xmlns=\"" + call.NamespaceURI + "\"><" + call.LocalName + "Result>" + SecurityElement.Escape(result)
                + "</" + call.LocalName + "Result></" + call.LocalName + "Response></soap:Body></soap:Envelope>";
        }

        private const int HisDataChunk = 100;

        /// <summary>
        /// The ticks published for the symbol after start and up to end, from position seq of its ticks in time order: a
        /// 10-digit next position (0 when nothing follows), then "price~volume~time~" a tick. The volume is the
        /// change of the feed's day total; the time is the tick's trade time, d/M/yyyy HH:mm:ss.
        /// </summary>
        private string HisData(string symbol, DateTime start, DateTime end, int seq)
        {
            var ticks = feed.TicksOf(symbol).Select(t =>
            {
                string Field(params string[] fids) => t.Fields.Where(f => fids.Contains(f.Key)).Select(f => f.Value).LastOrDefault();
                DateTime time = DateTime.TryParseExact(Field("P201", "F208"), "d/M/yyyy HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, out DateTime traded) ? traded : t.Time;
                return new { Time = time, Price = Field("P11", "F011"), DayTotal = long.TryParse(Field("P17", "F017"), out long total) ? total : 0 };
            }).Where(t => t.Price != null).OrderBy(t => t.Time).ToList();
            StringBuilder body = new StringBuilder();
            int next = 0;
            for (int i = seq; i < ticks.Count && next == 0; i++)
            {
                if (ticks[i].Time <= start || ticks[i].Time > end) continue;
                if (body.Length > 0 && i - seq == HisDataChunk) next = i;
                else
                {
                    long volume = i > 0 && ticks[i - 1].DayTotal > 0 ? ticks[i].DayTotal - ticks[i - 1].DayTotal : 0;
                    body.Append(ticks[i].Price + "~" + volume + "~" + ticks[i].Time.ToString("d/M/yyyy HH:mm:ss", CultureInfo.InvariantCulture) + "~");
                }
            }
            return next.ToString("D10") + body;
        }

        private static string OrderTime() => DateTime.Now.ToString("MM/d/yyyy  hh:mm:ss tt", CultureInfo.InvariantCulture);

        /// <summary>Sends the order, in the "|" layout, on the account's order-notification topic.</summary>
        private void AnnounceOrder(string[] order)
        {
            feed.Publish(@"\RealTime\FUTADVNET\" + order[0], new[] { new KeyValuePair<string, string>("P1", string.Join("|", order.Skip(1))) });
        }

        /// <summary>One web method: its answer, as the program's callers parse it.</summary>
        public string Call(string method, Dictionary<string, string> args, string session, ref string newSession)
        {
            string Arg(string name) => args.TryGetValue(name, out string v) ? v : "";
            string[] user;
            switch (method)
            {
                // The quote service; its lists are joined with ":~".
                case "GetVersion": return data.Value("version");
                case "LoginJALTALIX2":
                    string login = Arg("loginID").ToUpperInvariant();
                    user = data.Records("user").FirstOrDefault(u => u[0] == login);
                    if (user == null) return "NL";
                    if (user[1] != Arg("pwd"))
                    {
                        wrongPasswords[login] = wrongPasswords.TryGetValue(login, out int n) ? n + 1 : 1;
                        return wrongPasswords[login] >= 3 ? "W3" : "WP";
                    }
                    if (user[2] == "S") return "SP";
                    if (user[2] == "X") return "SX";
                    lock (sessions)
                    {
                        if (sessions.Values.Any(v => v.StartsWith(login + "|") && v != login + "|" + Arg("ComputerName"))) return "AL";
                        foreach (string old in sessions.Where(s => s.Value.StartsWith(login + "|")).Select(s => s.Key).ToList()) sessions.Remove(old);
                        newSession = Guid.NewGuid().ToString("N");
                        sessions[newSession] = login + "|" + Arg("ComputerName");
                    }
                    wrongPasswords.Remove(login);
                    return "PS";
                case "LogoutJALTALIX":
                    lock (sessions) return sessions.Remove(session ?? "") ? "1" : "0";
                case "HeartBeat":
                case "GetHeartBeat":
                case "FFGetHeartBeat":
                    lock (sessions) return sessions.ContainsKey(session ?? "") ? (method == "HeartBeat" ? "P" : "T") : "F";
                case "GetDate": return XmlConvert.ToString(DateTime.Today, XmlDateTimeSerializationMode.Unspecified);
                case "GetTime": return XmlConvert.ToString(DateTime.Now, XmlDateTimeSerializationMode.Unspecified);
                case "GetHoliday": return string.Join(":~", data.Records("holiday").Select(h => h[0]));
                case "GetMaxSymbol": return data.Records("user").FirstOrDefault(u => u[0] == Arg("loginID").ToUpperInvariant())?[3] ?? "0";
                case "FFGetContractInfo": return string.Join("~:~", data.Records("ffcontract").SelectMany(r => r));
                case "GetFeedType": return string.Join(":~", data.Records("feedtype").SelectMany(r => r));
                case "GetPMPFeederName": return string.Join(":~", data.Records("feeder").SelectMany(r => r));
                case "GetSymbolsNew_PMP": return string.Concat(data.Records("symbol").SelectMany(r => r).Select(f => f + ":~"));
                case "GetTimeTable": return ":~" + string.Join(":~", data.Records("timetable").First());
                case "GetTimeTable_New": return ":~" + string.Join(":~", data.Records("timetable_new").First());
                case "GetPMPIP": return string.Join(":~", data.Records("feeds").First().Select(data.Self));
                case "ChangePwd":
                    user = data.Records("user").FirstOrDefault(u => u[0] == Arg("loginID").ToUpperInvariant());
                    if (user == null) return "N";
                    if (user[2] == "S") return "S";
                    if (user[2] == "T") return "T";
                    if (user[1] != Arg("oPwd")) return "W";
                    if (Arg("nPwd").Length < 4 || Arg("nPwd").Length > 15) return "L";
                    user[1] = Arg("nPwd");
                    return "P";

                // The trading services; their lists are joined with "~:~".
                case "CheckLogin_MetaStock":
                case "CheckLogin":
                    string[] trader = data.Records("trader").FirstOrDefault(t => t[0] == Arg("UserID").ToUpperInvariant());
                    if (trader == null || trader[1] != Arg("pwd")) return "F";
                    if (method == "CheckLogin_MetaStock" && !trader[2].Split(',').Contains(Arg("Accode").ToUpperInvariant())) return "F";
                    lock (sessions)
                    {
                        newSession = session != null && sessions.ContainsKey(session) ? null : Guid.NewGuid().ToString("N");
                        sessions[newSession ?? session] = trader[0] + "|trading";
                    }
                    return "T";
                case "GetAcct":
                    trader = data.Records("trader").FirstOrDefault(t => t[0] == Arg("UserID").ToUpperInvariant());
                    if (trader == null) return "";
                    return string.Join("~:~", data.Records("account").Where(a => trader[2].Split(',').Contains(a[0]))
                        .Select(a => a[0] + a[2] + a[4] + "~:~" + a[1] + "~:~" + a[3]));
                case "MetaStock_Profile":
                    string[] account = data.Records("account").FirstOrDefault(a => a[0] == Arg("Accode").ToUpperInvariant());
                    return account == null ? "" : account[0] + "~:~" + account[4] + "~:~" + account[5];
                case "MetaStock_LogOut":
                    lock (sessions) sessions.Remove(session ?? "");
                    return "T";
                case "GetHisData":
                    return HisData(Arg("Symbol"), XmlConvert.ToDateTime(Arg("StartTime"), XmlDateTimeSerializationMode.Local), XmlConvert.ToDateTime(Arg("EndTime"), XmlDateTimeSerializationMode.Local), int.Parse(Arg("StartSeq")));
                case "InputOrder":
                    string accode = Arg("accode").ToUpperInvariant();
                    if (!data.Records("trader").Any(t => t[1] == Arg("pwd") && t[2].Split(',').Contains(accode))) return "-1";
                    string[] order;
                    lock (data.Orders)
                    {
                        string no = (1000 + data.Orders.Count + 1).ToString();
                        // The account, then the fields cOrder.createOrder reads: order no, account, contract, order time, buy,
                        // price, quantity, partial quantity, executed time, status, AE code, reference no, executed price,
                        // second status, input by, withdrawn by, order type, message.
                        // An order entered as "<login>~Meta" is the charting program's, filed as input by "MetaStock".
                        string inputBy = Arg("inputby").EndsWith("~Meta") ? "MetaStock" : Arg("inputby");
                        order = new[] { accode, no, accode, Arg("contract"), OrderTime(), Arg("buy"), Arg("price"), Arg("qty"), "0", "", "OS", Arg("ae"), no, "0", "OG", inputBy, "", Arg("ordertype"), "" };
                        data.Orders.Add(order);
                    }
                    AnnounceOrder(order);
                    return order[1];
                case "ReduceOrder":
                    lock (data.Orders)
                    {
                        order = data.Orders.FirstOrDefault(o => o[1] == Arg("order_no") && o[10] == "OS");
                        if (order == null) return "0";
                        int reduce = Math.Min(int.Parse(Arg("reduceQty")), int.Parse(order[7]) - int.Parse(order[8]));
                        order[8] = (int.Parse(order[8]) + reduce).ToString();
                        order[16] = Arg("withdrawBy");
                        if (order[8] == order[7]) order[10] = "WD";
                        // The withdrawal is its own record, referring to the order it reduces.
                        string[] withdrawal = (string[])order.Clone();
                        withdrawal[1] = (1000 + data.Orders.Count + 1).ToString();
                        withdrawal[8] = reduce.ToString();
                        withdrawal[9] = OrderTime();
                        withdrawal[10] = "WD";
                        data.Orders.Add(withdrawal);
                        AnnounceOrder(withdrawal);
                        return withdrawal[1];
                    }
                case "RecoverOrders":
                    lock (data.Orders) return string.Join("~:~", data.Orders.Where(o => o[0] == Arg("accode").ToUpperInvariant()).SelectMany(o => o.Skip(1)));
            }
            throw new NotSupportedException(method);
        }
    }
}
