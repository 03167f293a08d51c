/*
 * Declares the managed view of a native COM client library: interfaces for a field list, for
 * reading and building JSON messages and for topic data, creatable classes for three of these, an
 * event dispinterface and matching delegates. No method here has a managed body, so every call
 * goes through the runtime's COM interop to the native object identified by its Guid. The field
 * list, reader and creator methods take no position or handle, so any state between calls lives
 * inside the native object and calls are made in sequence on one instance. Events come in through
 * _IClientEvents and reach a handler by DispId.
 */
namespace PMPClientAPILib {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The flags 4288 combine FDual, FNonExtensible and FDispatchable, so the interface can be
    /// reached by vtable or through IDispatch. With no InterfaceType given, .NET binds it as dual,
    /// so the member order must match the native vtable and each DispId must match the type
    /// library.
    /// </summary>
    [TypeLibType(((short)(4288)))]
    [Guid("DC4A7852-EDBF-43F5-85B7-6D06D3069F5F")]
    [ComImport()]
    public interface IFieldList {
        
        /// <summary>
        /// Both strings are marshalled as BSTRs, so a null managed string reaches the native side
        /// as a null BSTR.
        /// </summary>
        [DispId(1)]
        void Append([In(), MarshalAs(UnmanagedType.BStr)] string ID, [In(), MarshalAs(UnmanagedType.BStr)] string Value);
        
        [DispId(2)]
        void Clear();
        
        /// <summary>
        /// Takes no argument, so which entry goes is decided by state inside the native list, not
        /// by the caller.
        /// </summary>
        [DispId(3)]
        void Delete();
        
        [DispId(4)]
        void First();
        
        /// <summary>
        /// In COM interop a bool return is marshalled by default as a VARIANT_BOOL.
        /// </summary>
        [DispId(5)]
        bool IsEof();
        
        [DispId(6)]
        bool Locate([In(), MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(7)]
        void Next();
        
        /// <summary>
        /// The result is marshalled as an interface pointer and typed as FieldList rather than
        /// IFieldList.
        /// </summary>
        [DispId(10)]
        [return: MarshalAs(UnmanagedType.Interface)]
        FieldList Duplicate();
        
        /// <summary>
        /// Value is declared uint, so a negative int needs an explicit cast before it can be
        /// passed.
        /// </summary>
        [DispId(11)]
        void AppendInt32([In(), MarshalAs(UnmanagedType.BStr)] string ID, [In()] uint Value);
        
        [DispId(12)]
        void AppendInt64([In(), MarshalAs(UnmanagedType.BStr)] string ID, [In()] long Value);
    }
    
    /// <summary>
    /// Same dual flags as IFieldList. The DispIds start at 3, but since .NET binds this interface
    /// by vtable, the order of the declarations, not the DispId numbers, decides which native slot
    /// each call uses.
    /// </summary>
    [TypeLibType(((short)(4288)))]
    [Guid("E93C1A73-8933-4730-9552-EBF882859FB4")]
    [ComImport()]
    public interface IJsonMessage {
        
        /// <summary>
        /// The returned BSTR is converted to a managed string, and the marshaller frees the native
        /// copy.
        /// </summary>
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ToText(bool formated);
        
        /// <summary>
        /// FirstValue and NextValue take and return nothing, so their only effect is on state
        /// inside the native message. The GetValue members also take no name, so they read from
        /// that same state.
        /// </summary>
        [DispId(4)]
        void FirstValue();
        
        [DispId(5)]
        void NextValue();
        
        [DispId(6)]
        bool LocateValue([MarshalAs(UnmanagedType.BStr)] string name);
        
        [DispId(7)]
        uint GetValueFormat();
        
        [DispId(8)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetValueName();
        
        [DispId(9)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetValueAsString();
        
        [DispId(10)]
        bool GetValueAsBoolean();
        
        [DispId(11)]
        int GetValueAsInt32();
        
        [DispId(12)]
        long GetValueAsInt64();
        
        [DispId(13)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetValueAsText();
        
        [DispId(14)]
        [return: MarshalAs(UnmanagedType.Interface)]
        JsonMessage GetValueAsMessage();
        
        /// <summary>
        /// This is the only getter that takes a name argument; every other getter reads from the
        /// message's internal state.
        /// </summary>
        [DispId(15)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ValueAsText([In(), MarshalAs(UnmanagedType.BStr)] string valueName);
    }

    /// <summary>
    /// BeginObject and BeginArray take no name while EndObject and EndArray do, so a container's
    /// name is supplied when it is closed.
    /// </summary>
    [TypeLibType(((short)(4288)))]
    [Guid("27EAE718-57E1-4017-96FD-6BB3FEBB9CF7")]
    [ComImport()]
    public interface IJsonMessageCreator {
        
        [DispId(1)]
        void BeginObject();
        
        [DispId(2)]
        void BeginArray();
        
        [DispId(3)]
        void EndObject([In(), MarshalAs(UnmanagedType.BStr)] string name);
        
        [DispId(4)]
        void EndArray([In(), MarshalAs(UnmanagedType.BStr)] string name);
        
        /// <summary>
        /// The value comes before the name, the reverse of IFieldList.Append. Swapping the two
        /// string arguments of AddString still compiles and silently stores the text under the
        /// wrong name.
        /// </summary>
        [DispId(5)]
        void AddInt32([In()] int Value, [In(), MarshalAs(UnmanagedType.BStr)] string valueName);
        
        [DispId(6)]
        void AddInt64([In()] long Value, [In(), MarshalAs(UnmanagedType.BStr)] string valueName);
        
        [DispId(7)]
        void AddString([In(), MarshalAs(UnmanagedType.BStr)] string Value, [In(), MarshalAs(UnmanagedType.BStr)] string valueName);
        
        [DispId(8)]
        void AddBoolean([In()] bool Value, [In(), MarshalAs(UnmanagedType.BStr)] string valueName);
        
        /// <summary>
        /// The built result is marshalled back as an interface pointer typed as JsonMessage.
        /// </summary>
        [DispId(9)]
        [return: MarshalAs(UnmanagedType.Interface)]
        JsonMessage CreateMessage();
        
        /// <summary>
        /// The message comes first and its name second, the same order as the other Add members.
        /// </summary>
        [DispId(10)]
        void AddMessage([In(), MarshalAs(UnmanagedType.Interface)] JsonMessage Value, [In(), MarshalAs(UnmanagedType.BStr)] string name);
    }

    [TypeLibType(((short)(4288)))]
    [Guid("EF110F42-595C-4775-8B71-9862DBE43FCA")]
    [ComImport()]
    public interface ITopicData {
        
        [DispId(8)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TopicData Duplicate();
    }

    /// <summary>
    /// Explicit values pin each member's integer, so adding or reordering members does not change
    /// what an existing member converts to.
    /// </summary>
    public enum ProxyType {
        
        PROXY_NONE = 0,
        
        PROXY_HTTP = 1,
        
        PROXY_SOCK4 = 2,
        
        PROXY_SOCK5 = 3,
    }

    /// <summary>
    /// ComImport with a Guid makes that Guid a CLSID, so new JsonMessageClass() asks COM to create
    /// the native object. ClassInterface 0 means no class interface is generated, and TypeLibType 2
    /// is FCanCreate.
    /// </summary>
    [Guid("F484CFBE-981D-4A77-A476-D4AA9F3C5EAD")]
    [ComImport()]
    [ClassInterface(((short)(0)))]
    [TypeLibType(((short)(2)))]
    public class JsonMessageClass : IJsonMessage, JsonMessage {
        
        /// <summary>
        /// InternalCall extern methods have no managed body; the runtime forwards each call to the
        /// native object. The signatures, DispIds and marshalling attributes must therefore match
        /// IJsonMessage exactly.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ToText(bool formated);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void FirstValue();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        public virtual extern void NextValue();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern bool LocateValue([MarshalAs(UnmanagedType.BStr)] string name);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        public virtual extern uint GetValueFormat();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetValueName();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetValueAsString();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        public virtual extern bool GetValueAsBoolean();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern int GetValueAsInt32();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(12)]
        public virtual extern long GetValueAsInt64();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(13)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetValueAsText();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(14)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern JsonMessage GetValueAsMessage();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ValueAsText([In(), MarshalAs(UnmanagedType.BStr)] string valueName);
    }

    /// <summary>
    /// Same pattern as JsonMessageClass: creating an instance activates the native creator through
    /// this Guid, and each member is an extern forwarder carrying the DispId used in
    /// IJsonMessageCreator.
    /// </summary>
    [Guid("3B38B56C-A484-49C1-9A43-57BD2FD8C38E")]
    [ComImport()]
    [ClassInterface(((short)(0)))]
    [TypeLibType(((short)(2)))]
    public class JsonMessageCreatorClass : IJsonMessageCreator, JsonMessageCreator {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void BeginObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern void BeginArray();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        public virtual extern void EndObject([In(), MarshalAs(UnmanagedType.BStr)] string name);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void EndArray([In(), MarshalAs(UnmanagedType.BStr)] string name);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        public virtual extern void AddInt32([In()] int Value, [In(), MarshalAs(UnmanagedType.BStr)] string valueName);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern void AddInt64([In()] long Value, [In(), MarshalAs(UnmanagedType.BStr)] string valueName);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        public virtual extern void AddString([In(), MarshalAs(UnmanagedType.BStr)] string Value, [In(), MarshalAs(UnmanagedType.BStr)] string valueName);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        public virtual extern void AddBoolean([In()] bool Value, [In(), MarshalAs(UnmanagedType.BStr)] string valueName);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern JsonMessage CreateMessage();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        public virtual extern void AddMessage([In(), MarshalAs(UnmanagedType.Interface)] JsonMessage Value, [In(), MarshalAs(UnmanagedType.BStr)] string name);
    }

    /// <summary>
    /// Exposes only Duplicate, with DispId 8, the single member of ITopicData.
    /// </summary>
    [Guid("6A792C5E-E2FD-4D1D-8456-1C99DC0BC1EC")]
    [ComImport()]
    [ClassInterface(((short)(0)))]
    [TypeLibType(((short)(2)))]
    public class TopicDataClass : ITopicData, TopicData {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TopicData Duplicate();
    }

    /// <summary>
    /// InterfaceType 2 makes this a pure dispinterface and 4096 is FDispatchable. Event calls
    /// therefore arrive through IDispatch::Invoke and are routed by DispId alone. Member order does
    /// not matter here, but each DispId must match the native event source.
    /// </summary>
    [TypeLibType(((short)(4096)))]
    [Guid("97713CAF-5B03-4EDA-8D44-484EEAAD74F7")]
    [ComImport()]
    [InterfaceType(((short)(2)))]
    public interface _IClientEvents {
        
        [DispId(1)]
        void OnClose([In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.client client, [In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.ErrorCode errCode);
        
        [DispId(2)]
        void OnMessage([In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.client client, [In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.ClientMessage msg);
        
        /// <summary>
        /// This is the only event without a client argument. It carries an ID plus one 32-bit and
        /// one 64-bit integer.
        /// </summary>
        [DispId(3)]
        void OnUserEvent([In()] int eventID, [In()] int iParam32, [In()] long iParam64);
        
        [DispId(4)]
        void OnOpen([In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.client client, [In(), MarshalAs(UnmanagedType.BStr)] string Address);
        
        /// <summary>
        /// The spelling OnOpenning is kept as declared. Renaming it would not change dispatch,
        /// which goes by DispId 5.
        /// </summary>
        [DispId(5)]
        void OnOpenning([In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.client client, [In(), MarshalAs(UnmanagedType.BStr)] string Address);
        
        [DispId(6)]
        void OnDBSResponse([In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.client client, [In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.DBSCommand cmd);
    }

    /// <summary>
    /// ComVisible false keeps these delegates out of exported type information, since they exist
    /// only for managed event wiring.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IClientEvents_OnCloseEventHandler([In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.client client, [In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.ErrorCode errCode);

    /// <summary>
    /// Same parameter list and marshalling as _IClientEvents.OnMessage, so a handler of this type
    /// receives that event's arguments unchanged.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IClientEvents_OnMessageEventHandler([In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.client client, [In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.ClientMessage msg);

    /// <summary>
    /// Mirrors OnUserEvent, keeping long for the 64-bit parameter so no value is truncated.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IClientEvents_OnUserEventEventHandler([In()] int eventID, [In()] int iParam32, [In()] long iParam64);

    [ComVisible(false)]
    public delegate void _IClientEvents_OnOpenEventHandler([In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.client client, [In(), MarshalAs(UnmanagedType.BStr)] string Address);

    [ComVisible(false)]
    public delegate void _IClientEvents_OnOpenningEventHandler([In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.client client, [In(), MarshalAs(UnmanagedType.BStr)] string Address);

    /// <summary>
    /// Mirrors OnDBSResponse. Each delegate in this group pairs with the _IClientEvents member
    /// whose name it contains and must keep that member's parameter list.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IClientEvents_OnDBSResponseEventHandler([In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.client client, [In(), MarshalAs(UnmanagedType.Interface)] PMPClientAPILib.DBSCommand cmd);
}
