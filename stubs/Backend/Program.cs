// Stand-in for the broker's back-end servers (see FeedServer.cs): started by hand or by the
// README's start command, it serves on 127.0.0.1 until it is stopped.
//   mono Backend.exe [feedPort]
namespace Backend
{
    using System;
    using System.Threading;

    public static class Program
    {
        public static void Main(string[] args)
        {
            FeedServer feed = new FeedServer(args.Length > 0 ? int.Parse(args[0]) : 9300);
            Console.WriteLine("feed on 127.0.0.1:" + feed.Port);
            Thread.Sleep(Timeout.Infinite);
        }
    }
}
