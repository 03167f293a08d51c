// Stand-in for the broker's web services (the quote service JALTALIXService.asmx, the trading
// services RM.asmx and FFRM.asmx) and the guide page /ats/fatsip.asp, which can't be had here.
// It answers, over plain HTTP on the feed's port, only the calls the program makes, computing
// each answer from the state loaded from backend.txt (see BackendData). A session is a cookie
// handed out at login; restarting the stand-in forgets them all.
namespace Backend
{
    using System;
    using System.Collections.Generic;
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
                        .Select(a => a[0] + a[2] + (data.Orders.Any(o => o[0] == a[0]) ? "T" : "F") + "~:~" + a[1] + "~:~" + a[3]));
                case "MetaStock_Profile":
                    string[] account = data.Records("account").FirstOrDefault(a => a[0] == Arg("Accode").ToUpperInvariant());
                    return account == null ? "" : account[0] + "~:~" + account[4] + "~:~" + account[5];
                case "MetaStock_LogOut":
                    lock (sessions) sessions.Remove(session ?? "");
                    return "T";
                case "RecoverOrders":
                    lock (data.Orders) return string.Join("~:~", data.Orders.Where(o => o[0] == Arg("accode").ToUpperInvariant()).SelectMany(o => o.Skip(1)));
            }
            throw new NotSupportedException(method);
        }
    }
}
