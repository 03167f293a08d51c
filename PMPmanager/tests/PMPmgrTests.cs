/*
 * Tests PMPmgr against an in-process FeedServer on a free loopback port. xUnit builds a fresh
 * instance for each test, so every test gets its own server and its own manager, connected in the
 * constructor. The manager's three events are turned into text lines and queued in events. Each
 * test publishes fields, calls the manager and then reads the queue in order. Next fails a test
 * after five seconds with no event.
 */
using System;
using System.Collections.Concurrent;
using System.Collections;
using System.Collections.Generic;
using Backend;
using PMPmanager;
using Xunit;

public class PMPmgrTests
{
    private const string Topic = @"\RealTime\MAINIndex\HSI";
    /// <summary>
    /// Port 0 lets the operating system pick a free port, which is read back through feed.Port for
    /// the connect address.
    /// </summary>
    private readonly FeedServer feed = new FeedServer(0);
    private readonly PMPmgr mgr = new PMPmgr("user", "pw");
    private readonly BlockingCollection<string> events = new BlockingCollection<string>();
    private readonly string connID;

    public PMPmgrTests()
    {
        mgr.OnMsgReceived += (conn, topic, fid, value) => events.Add(conn + " " + topic + " " + fid + "=" + value);
        mgr.OnSubscribeReceived += (topic, ok) => events.Add("SUBSCRIBED " + topic + " " + ok);
        mgr.OnClosed += (conn, state) => events.Add("CLOSED " + conn + " " + state);
        connID = mgr.StartConnect("http://127.0.0.1:" + feed.Port, false);
    }

    private static ArrayList Topics(string fids) => new ArrayList { new PMPtopic { topicName = Topic, fidJson = "{\"fids\":[" + fids + "]}" } };

    private void Publish(params string[] pairs)
    {
        var fields = new List<KeyValuePair<string, string>>();
        foreach (string p in pairs) fields.Add(new KeyValuePair<string, string>(p.Split('=')[0], p.Split('=')[1]));
        feed.Publish(Topic, fields);
    }

    private string Next()
    {
        Assert.True(events.TryTake(out string e, 5000), "no event came");
        return e;
    }

    private void Expect(params string[] expected)
    {
        foreach (string e in expected) Assert.Equal(e, Next());
    }

    [Fact]
    public void StartConnectGivesAConnectionIdOrZeroWhenNothingListens()
    {
        Assert.NotEqual("0", connID);
        Assert.True(mgr.Connected);
        Assert.NotEqual(connID, new PMPmgr("user", "pw").StartConnect("http://127.0.0.1:" + feed.Port, false));
        Assert.Equal("0", new PMPmgr("user", "pw").StartConnect("http://127.0.0.1:1", false));
    }

    [Fact]
    public void PublishedTickReachesSubscriberWithFinAndRecordBoundaries()
    {
        // Publishing before subscribing makes these the topic's last values. The server sends them
        // back on subscribe sorted by the number after the first letter, so P11 comes before P201
        // whatever order they were published in.
        Publish("P1=100", "P201=7", "P11=5");
        Assert.True(mgr.SubscribeList(Topics("\"P1\",\"P11\",\"P201\"")));
        Expect("SUBSCRIBED " + Topic + " True",
            connID + " " + Topic + " P1=100", connID + " " + Topic + " P11=5", connID + " " + Topic + " P201=7", connID + " " + Topic + " FIN=");

        // P17 is left out because it was not subscribed. The expected events show the repeated P1
        // opening a second record, and each record ends with a FIN event.
        Publish("P1=101", "P17=9", "P11=6", "P1=102");
        Expect(connID + " " + Topic + " P1=101", connID + " " + Topic + " P11=6", connID + " " + Topic + " FIN=",
            connID + " " + Topic + " P1=102", connID + " " + Topic + " FIN=");
    }

    [Fact]
    public void UnsubscribeStopsUpdates()
    {
        mgr.SubscribeList(Topics("\"P1\""));
        Expect("SUBSCRIBED " + Topic + " True");
        Assert.True(mgr.UnsubscribeList(Topics("\"P1\"")));
        // Waiting for this query's answer, a False event because \Other has no values, gives the
        // unsubscribe sent before it time to reach the server. That way the silence checked below
        // comes from the unsubscribe and not from a race with the publish.
        Assert.True(mgr.Query(new PMPtopic { topicName = @"\Other", fidJson = "" }));
        Expect("SUBSCRIBED \\Other False");
        Publish("P1=1");
        Assert.False(events.TryTake(out _, 500));
    }

    [Fact]
    public void QueryAnswersCurrentValuesThenFinished()
    {
        Publish("P1=100", "P5=3");
        Assert.True(mgr.Query(new PMPtopic { topicName = Topic, fidJson = "{\"fids\":[\"P5\"]}" }));
        Expect(connID + " " + Topic + " P5=3", connID + " " + Topic + " FIN=", "SUBSCRIBED " + Topic + " False");
    }

    [Fact]
    public void StopRaisesOnClosedOnce()
    {
        mgr.Stop();
        Expect("CLOSED " + connID + " 2");
        Assert.False(mgr.Connected);
        Assert.False(events.TryTake(out _, 300));
    }
}
