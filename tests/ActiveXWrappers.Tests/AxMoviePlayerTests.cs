/*
 * Tests the movie-player wrapper without a loaded control: the multicaster sink forwards control
 * events to AxMoviePlayer's handlers, members throw InvalidActiveXStateException before the
 * control exists, the event provider advises and unadvises sinks through a test double, and the
 * sink helper calls only the delegates that are set.
 */
using System;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;
using AxMOVIEPLAYERLib;
using MOVIEPLAYERLib;
using Xunit;

public class AxMoviePlayerTests
{
    [Fact]
    public void EventsFromTheControlReachTheWrapperHandlersWithTheirArguments()
    {
        using (var player = new AxMoviePlayer())
        {
            object playingSender = null, completedSender = null;
            _DMoviePlayerEvents_OnPlayingEvent playing = null;
            EventArgs completed = null;
            player.OnPlaying += (s, e) => { playingSender = s; playing = e; };
            player.OnCompleted += (s, e) => { completedSender = s; completed = e; };

            // The multicaster is called directly as the control's event interface, so events can
            // be raised with no control created.
            _DMoviePlayerEvents sink = new AxMoviePlayerEventMulticaster(player);
            sink.OnPlaying(12.5, "00:00:12");
            sink.OnCompleted();

            Assert.Same(player, playingSender);
            Assert.Equal(12.5, playing.iCurrent);
            Assert.Equal("00:00:12", playing.strTime);
            Assert.Same(player, completedSender);
            // OnCompleted carries no arguments, so the handler receives the shared EventArgs.Empty
            // instance, which Assert.Same checks by reference.
            Assert.Same(EventArgs.Empty, completed);
        }
    }

    [Fact]
    public void MembersThrowWhileTheControlIsNotLoaded()
    {
        using (var player = new AxMoviePlayer())
        {
            // No control has been created, so both a property write and a method call are refused.
            Assert.Equal("PropertySet:FileName", Assert.Throws<AxHost.InvalidActiveXStateException>(() => player.FileName = "movie.avi").ToString());
            Assert.Equal("Invoke:Play", Assert.Throws<AxHost.InvalidActiveXStateException>(() => player.Play()).ToString());
        }
    }

    [Fact]
    public void TheProviderAdvisesASinkForEachHandlerAndUnadvisesItWithItsCookie()
    {
        var control = new ConnectionPoints();
        _DMoviePlayerEvents_Event events = new _DMoviePlayerEvents_EventProvider(control);
        double position = 0;
        MOVIEPLAYERLib._DMoviePlayerEvents_OnPlayingEventHandler handler = (current, time) => position = current;

        events.OnPlaying += handler;
        // Adding a handler makes the provider look up the connection point by the event
        // interface's IID.
        Assert.Equal(new Guid("18AA3404-79CB-4333-82CE-A9815E8115DB"), control.Asked);
        ((_DMoviePlayerEvents)control.Sink).OnPlaying(7.25, "00:00:07");
        // Raising the event on the sink that Advise received proves the handler was wired into it.
        Assert.Equal(7.25, position);

        events.OnPlaying -= handler;
        // Removing the handler must unadvise with the cookie Advise handed out, 42 here.
        Assert.Equal(ConnectionPoints.Cookie, control.Unadvised);
    }

    [Fact]
    public void TheSinkHelperCallsTheDelegateThatIsSetAndSkipsTheOthers()
    {
        var sink = new _DMoviePlayerEvents_SinkHelper();
        string message = null;
        // Only this delegate is set, so the other event calls below must do nothing rather than
        // fail on an unset delegate.
        sink.m_OnStreamingErrorMsgDelegate = text => message = text;

        sink.OnStreamingErrorMsg("no route");
        sink.OnCompleted();
        sink.MouseMove(1, 0, 10, 20);
        sink.OnPlaying(1, "00:00:01");

        Assert.Equal("no route", message);
    }

    /// <summary>
    /// Serves as both container and connection point: FindConnectionPoint records the IID and
    /// returns itself, Advise records the sink and hands out Cookie, and Unadvise records the
    /// cookie it gets; any other member throws NotSupportedException.
    /// </summary>
    private class ConnectionPoints : IConnectionPointContainer, IConnectionPoint
    {
        public const int Cookie = 42;
        public Guid Asked;
        public object Sink;
        public int Unadvised;

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { Asked = riid; ppCP = this; }
        public void Advise(object pUnkSink, out int pdwCookie) { Sink = pUnkSink; pdwCookie = Cookie; }
        public void Unadvise(int dwCookie) { Unadvised = dwCookie; }
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotSupportedException(); }
        public void GetConnectionInterface(out Guid pIID) { throw new NotSupportedException(); }
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { throw new NotSupportedException(); }
        public void EnumConnections(out IEnumConnections ppEnum) { throw new NotSupportedException(); }
    }
}
