/*
 * Wraps a PMPClientAPILib client, turning its open, close and message callbacks into plain .NET
 * events for callers. A caller builds the manager with a login, calls StartConnect, then queues
 * subscribe, unsubscribe or query requests, which are sent in one SubmitRequest. Incoming messages
 * are split into field ID and value pairs, and each record is followed by a "FIN" pair on
 * OnMsgReceived. Connect, Stop and Connected share lockObj, so they do not overlap. Dispose
 * terminates the client and frees the handle that keeps it alive.
 */
using PMPClientAPILib;
using System;
using System.Runtime.InteropServices;
using System.Collections;

namespace PMPmanager
{
    /// <summary>
    /// One field from an incoming record, holding the raw field ID text and its value as the client
    /// reported them.
    /// </summary>
    public struct PMPFieldPair
    {
        public string fieldID;
        public string fieldValue;
    }

    /// <summary>
    /// A request target: topicName and fidJson are passed unchanged to the client's subscribe and
    /// query calls.
    /// </summary>
    public struct PMPtopic
    {
        public string topicName;
        public string fidJson;
    }


    /// <summary>
    /// Owns one client for its whole life, from construction to Dispose.
    /// </summary>
    public class PMPmgr: IDisposable
    {
        private PMPClientAPILib.client pmpClient;
        private string sessionID;
        private string connID;
        private Int32 reconnInterval;
        /// <summary>
        /// Allocated in the constructor so the client object stays reachable, and freed only in
        /// Dispose.
        /// </summary>
        private System.Runtime.InteropServices.GCHandle rcwHandle;
        private bool gettingConn;
        /// <summary>
        /// Serializes Connect, Stop and the Connected getter.
        /// </summary>
        private object lockObj;

        /// <summary>
        /// Called once per field and then once with fidID "FIN" and an empty value when a record
        /// ends.
        /// </summary>
        public delegate void MsgReceivedHandler(string connID, string topicName, string fidID, string value);
        public event MsgReceivedHandler OnMsgReceived;

        public delegate void SubscribeReceivedHandler(string topicName, bool success);
        public event SubscribeReceivedHandler OnSubscribeReceived;

        public delegate void ConnectedHandler(string address, string connID);
        public event ConnectedHandler OnConnected;

        /// <summary>
        /// Both shown raise sites pass state 2, whether the close came from Stop or from the
        /// client.
        /// </summary>
        public delegate void OnClosedHandler(string connID, Int32 state);
        public event OnClosedHandler OnClosed;

        /// <summary>
        /// Creates the client with the login it keeps and joins its events; it does not connect.
        /// </summary>
        public PMPmgr(string user, string password)
        {
            this.lockObj = new object();
            this.pmpClient = new clientClass(user, password);
            this.pmpClient.OnMessage += new _IClientEvents_OnMessageEventHandler(OnMessageRecieved);
            this.pmpClient.OnClose += new _IClientEvents_OnCloseEventHandler(OnCloseRecieved);
            // A normal GCHandle keeps the client from being collected while this manager still
            // refers to it through callbacks.
            this.rcwHandle = GCHandle.Alloc(this.pmpClient);
        }

        #region Invoking methods
        public void Dispose()
        {
            // Free clears the handle, so a second Dispose call finds IsAllocated false and does
            // nothing.
            if (this.rcwHandle.IsAllocated == true)
            {
                if (this.pmpClient != null)
                    this.pmpClient.Terminate();
                this.rcwHandle.Free();
            }
        }

        public string StartConnect(string address, bool ssl)
        {
            // Returns "0" instead of a connection ID when opening fails or throws.
            if (Connect(address, ssl))
                return this.connID;
            else return "0";
        }

        public void Stop()
        {
            // Close and the OnClosed event happen under the lock, so a concurrent Connect or
            // Connected read waits until both finish.
            lock (this.lockObj)
            {
                this.pmpClient.Close();
                if (OnClosed != null)
                    OnClosed(this.connID, 2);
            }
        }

        #endregion

        private bool Connect(string address, bool ssl)
        {
            this.pmpClient.OpenParam.ServerAddress = address;
            this.pmpClient.OpenParam.EnableSSL = ssl;
            return Connect();
        }

        /// <summary>
        /// Holds the lock for the whole open attempt, including the OnConnected handler. Other
        /// threads calling Stop or Connected wait until that handler returns.
        /// </summary>
        private bool Connect()
        {
            try
            {
                ErrorCode ec = null;

                lock (lockObj)
                {
                    gettingConn = true;
                    ec = pmpClient.Open();
                    // An ALOPEN error gets one more attempt after a 10 ms pause. Any other error,
                    // or a second failure, falls through to return false.
                    if ((ec != null) && (ec.Value == pmpErrorCode.ALOPEN))
                    {
                        System.Threading.Thread.Sleep(10);
                        ec = pmpClient.Open();

                        if (ec == null)
                        {
                            this.sessionID = this.pmpClient.OpenParam.SessionID;
                            this.connID = this.pmpClient.OpenParam.ConnectionID;
                            if (OnConnected != null)
                                OnConnected(this.pmpClient.OpenParam.ServerAddress, this.connID);

                            gettingConn = false;
                            return true;
                        }
                    }
                    else if (ec == null)
                    {
                        // Session and connection IDs are read from OpenParam only after a
                        // successful Open, and connID then tags every later event.
                        this.sessionID = this.pmpClient.OpenParam.SessionID;
                        this.connID = this.pmpClient.OpenParam.ConnectionID;
                        if (OnConnected != null)
                            OnConnected(this.pmpClient.OpenParam.ServerAddress, this.connID);

                        gettingConn = false;
                        return true;
                    }
                    return false;
                } // end lock
            }
            catch (System.Exception)
            {
                return false;
            }
        }

        private void OnMessageRecieved(PMPClientAPILib.client client, PMPClientAPILib.ClientMessage message)
        {
            try
            {
                TopicData td = message.GetFirstData();

                // An error code on a message reports the subscribe outcome first: ALSUBSCRIBE
                // counts as success, and every other code, FINISHED included, counts as failure.
                // Field data is still processed afterwards.
                if (message.ErrorCode != null)
                {
                    switch (message.ErrorCode.Value)
                    {
                        case pmpErrorCode.ALSUBSCRIBE://2,
                            if (OnSubscribeReceived != null) OnSubscribeReceived(message.TopicName, true);
                            break;
                        case pmpErrorCode.FINISHED://11
                            if (OnSubscribeReceived != null) OnSubscribeReceived(message.TopicName, false);
                            break;
                        default:
                            if (OnSubscribeReceived != null) OnSubscribeReceived(message.TopicName, false);
                            break;
                    }
                } // end if

                // Pairs are buffered per record and flushed to OnMsgReceived. lastFieldID tracks
                // the previous numeric field ID in the current topic.
                ArrayList items = new ArrayList();
                int lastFieldID = 0;
                while (td != null)
                {
                    FieldList fList = td.AsFieldList;
                    while (!fList.IsEof())
                    {
                        try
                        {
                            // Drops the first character and parses the rest as a number. "X12"
                            // gives 12, while non-numeric IDs throw and are handled by the catch
                            // below.
                            int fid = Int32.Parse(fList.FieldID.Substring(1));
                            // A falling field number marks the start of a new record. For example,
                            // IDs 1, 5, 2 flush 1 and 5 plus "FIN", and then 2 starts the next
                            // buffer.
                            if (fid < lastFieldID)
                            {
                                foreach (PMPFieldPair pfp in items)
                                {
                                    if (OnMsgReceived != null)
                                        OnMsgReceived(connID, td.TopicName, pfp.fieldID, pfp.fieldValue);
                                }
                                if (OnMsgReceived != null) OnMsgReceived(connID, td.TopicName, "FIN", "");
                                items.Clear();

                            } // end if
                            PMPFieldPair newPFP = new PMPFieldPair();
                            newPFP.fieldID = fList.FieldID;
                            newPFP.fieldValue = fList.FieldValue;
                            items.Add(newPFP);
                            lastFieldID = fid;
                        }
                        catch
                        {
                            // Fields whose ID cannot be parsed are still buffered, but they leave
                            // lastFieldID unchanged, so they never trigger a record break.
                            PMPFieldPair newPFP = new PMPFieldPair();
                            newPFP.fieldID = fList.FieldID;
                            newPFP.fieldValue = fList.FieldValue;
                            items.Add(newPFP);
                        }
                        fList.Next();
                    } // end inner while
                    // Flushes whatever remains when a topic's fields run out. "FIN" is sent even
                    // if the buffer is empty, and lastFieldID resets so the next topic starts
                    // fresh.
                    foreach (PMPFieldPair pfp in items)
                    {
                        if (OnMsgReceived != null) OnMsgReceived(connID, td.TopicName, pfp.fieldID, pfp.fieldValue);
                    }
                    if (OnMsgReceived != null) OnMsgReceived(connID, td.TopicName, "FIN", "");
                    items.Clear();
                    lastFieldID = 0;

                    td = message.GetNextData();
                }
            }
            catch (System.Exception)
            {
            }
        }

        private void OnCloseRecieved(PMPClientAPILib.client client, PMPClientAPILib.ErrorCode errorCode)
        {
            try
            {
                // Reports the close with the last known connection ID. The client's errorCode
                // argument is not passed on.
                if (OnClosed != null)
                    OnClosed(this.connID, 2);
            }
            catch (System.Exception)
            {
            }
        }

        #region Subscribe
        public bool SubscribeList(ArrayList topics)
        {
            PMPClientAPILib.ErrorCode ec;
            // Every element must be a PMPtopic, or the foreach cast throws to the caller.
            foreach (PMPtopic pmpt in topics)
            {
                // The true flag queues a subscribe. The first queuing error returns false before
                // anything is submitted.
                ec = this.pmpClient.AddSubscribeRequest(pmpt.topicName, true, pmpt.fidJson);
                if (ec != null)
                    return false;
            }
            // All queued requests go out in one submission.
            ec = this.pmpClient.SubmitRequest();
            if (ec != null)
                return false;
            else return true;
            
        }
        #endregion

        #region Unsubscribe
        public bool UnsubscribeList(ArrayList topics)
        {
            PMPClientAPILib.ErrorCode ec;
            foreach (PMPtopic pmpt in topics)
            {
                // Same batching as SubscribeList, but false asks the client to unsubscribe.
                ec = this.pmpClient.AddSubscribeRequest(pmpt.topicName, false, pmpt.fidJson);
                if (ec != null)
                    return false;
            }
            ec = this.pmpClient.SubmitRequest();
            if (ec != null)
                return false;
            else return true;
            
        }
        #endregion Unsubscribe

        #region Query
        public bool Query(PMPtopic topic)
        {
            PMPClientAPILib.ErrorCode ec;
            // Queues one query and submits it at once, returning false on whichever step reports
            // an error.
            ec = this.pmpClient.AddQueryRequest(topic.topicName, 0, -1, topic.fidJson);
            if (ec != null)
                return false;
            ec = this.pmpClient.SubmitRequest();
            if (ec != null)
                return false;

            return true;
        }

        public bool Query(ArrayList topics)
        {
            PMPClientAPILib.ErrorCode ec;
            foreach (PMPtopic pmpt in topics)
            {
                // Queues every topic before a single submit. The first error stops the loop, and
                // nothing is submitted.
                ec = this.pmpClient.AddQueryRequest(pmpt.topicName, 0, -1, pmpt.fidJson);
                if (ec != null)
                    return false;
            }

            ec = this.pmpClient.SubmitRequest();
            if (ec != null)
                return false;

            return true;
        }
        #endregion Query
        
        public bool Connected
        {
            get
            {
                Boolean connState;
                // Reading under the lock means the answer waits for any Connect or Stop in
                // progress.
                lock (this.lockObj)
                {
                    connState = this.pmpClient.IsOpenned;
                }
                return connState;
            }
        } // end bool
    }
}
