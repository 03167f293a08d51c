// Stand-in for the native PMP client library (a COM component that can't be had here): the types
// that PMPClientAPILib.cs and PMPmanager use and that the type library would declare. They are
// compiled into the PMPClientAPILib assembly together with PMPClientAPILib.cs.
namespace PMPClientAPILib
{
    using System.Collections.Generic;
    using System.Runtime.InteropServices;

    public enum pmpErrorCode
    {
        ALOPEN = 1,
        ALSUBSCRIBE = 2,
        NOTOPEN = 3,
        CONNECTFAIL = 4,
        FINISHED = 11,
    }

    public interface ErrorCode
    {
        pmpErrorCode Value { get; }
    }

    public interface ClientMessage
    {
        ErrorCode ErrorCode { get; }
        string TopicName { get; }
        TopicData GetFirstData();
        TopicData GetNextData();
    }

    public interface TopicData : ITopicData { }

    public interface FieldList : IFieldList
    {
        [DispId(8)]
        string FieldID { get; }

        [DispId(9)]
        string FieldValue { get; }
    }

    public interface JsonMessage : IJsonMessage { }

    public interface JsonMessageCreator : IJsonMessageCreator { }

    public interface DBSCommand { }

    public class OpenParam
    {
        public string ServerAddress { get; set; }
        public bool EnableSSL { get; set; }
        public string SessionID { get; set; }
        public string ConnectionID { get; set; }
    }

    public interface client
    {
        OpenParam OpenParam { get; }
        bool IsOpenned { get; }
        ErrorCode Open();
        void Close();
        void Terminate();
        ErrorCode AddSubscribeRequest(string topicName, bool subscribe, string fidJson);
        ErrorCode AddQueryRequest(string topicName, int start, int count, string fidJson);
        ErrorCode SubmitRequest();
        event _IClientEvents_OnMessageEventHandler OnMessage;
        event _IClientEvents_OnCloseEventHandler OnClose;
    }

    /// <summary>The members of TopicData that the native interface holds beyond ITopicData's.</summary>
    public static class TopicDataMembers
    {
        extension(TopicData data)
        {
            public string TopicName => ((TopicRecord)data).Name;
            public FieldList AsFieldList => ((TopicRecord)data).Fields;
        }
    }

    internal class Error : ErrorCode
    {
        public Error(pmpErrorCode value) { Value = value; }
        public pmpErrorCode Value { get; }
    }

    internal class TopicRecord : TopicData
    {
        public string Name;
        public Fields Fields = new Fields();
        public TopicData Duplicate()
        {
            TopicRecord copy = new TopicRecord { Name = Name };
            copy.Fields.Items.AddRange(Fields.Items);
            return copy;
        }
    }

    /// <summary>An ordered list of field id and value pairs with a cursor.</summary>
    internal class Fields : FieldList
    {
        public List<KeyValuePair<string, string>> Items = new List<KeyValuePair<string, string>>();
        private int pos;

        public string FieldID => Items[pos].Key;
        public string FieldValue => Items[pos].Value;
        public void Append(string ID, string Value) => Items.Add(new KeyValuePair<string, string>(ID, Value));
        public void AppendInt32(string ID, uint Value) => Append(ID, Value.ToString());
        public void AppendInt64(string ID, long Value) => Append(ID, Value.ToString());
        public void Clear() { Items.Clear(); pos = 0; }
        public void Delete() { if (!IsEof()) Items.RemoveAt(pos); }
        public void First() => pos = 0;
        public bool IsEof() => pos >= Items.Count;
        public void Next() => pos++;
        public bool Locate(string ID)
        {
            int i = Items.FindIndex(p => p.Key == ID);
            if (i >= 0) pos = i;
            return i >= 0;
        }
        public FieldList Duplicate()
        {
            Fields copy = new Fields();
            copy.Items.AddRange(Items);
            return copy;
        }
    }
}
