// Stand-in for the broker's back-end servers: the price and order-notification feeds
// (FeedServer) and the web services and guide page (SoapServer), all on one port of 127.0.0.1,
// from the state in backend.txt. Started by hand or by the README's start command:
//   mono Backend.exe [port [dataFile]]
namespace Backend
{
    using System;
    using System.IO;
    using System.Threading;

    public static class Program
    {
        public static void Main(string[] args)
        {
            FeedServer feed = new FeedServer(args.Length > 0 ? int.Parse(args[0]) : 9300);
            BackendData data = new BackendData(args.Length > 1 ? args[1] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "backend.txt"));
            data.Address = "http://127.0.0.1:" + feed.Port;
            new SoapServer(data, feed);
            Console.WriteLine("back-end stand-in on " + data.Address);
            Thread.Sleep(Timeout.Infinite);
        }
    }
}
