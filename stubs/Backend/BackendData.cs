// The state of the back-end stand-in, loaded from a plain data file (backend.txt beside the
// program): one record a line, "kind|field|field...", # for a comment. {self} in a field stands
// for this server's own address. Orders placed are kept here while the stand-in runs.
namespace Backend
{
    using System.Collections.Generic;
    using System.IO;
    using System.Linq;

    public class BackendData
    {
        private readonly List<(string Kind, string[] Fields)> records;

        public BackendData(string path)
        {
            records = File.ReadAllLines(path).Where(l => l.Trim().Length > 0 && !l.StartsWith("#")).Select(l => (l.Split('|')[0], l.Split('|').Skip(1).ToArray())).ToList();
        }

        /// <summary>This server's address, as http://127.0.0.1:port.</summary>
        public string Address { get; set; }

        /// <summary>Each order: its account, then the 18 fields RecoverOrders answers.</summary>
        public readonly List<string[]> Orders = new List<string[]>();

        /// <summary>The fields after the kind of every record of that kind.</summary>
        public IEnumerable<string[]> Records(string kind) => records.Where(r => r.Kind == kind).Select(r => r.Fields).ToList();

        public string Value(string kind) => Records(kind).First()[0];

        public string Self(string field) => field.Replace("{self}", Address);
    }
}
