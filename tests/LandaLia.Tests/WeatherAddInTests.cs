/*
 * Tests WeatherAddIn by calling its static worksheet functions the way cells would, with a
 * TcpListener on the loopback acting as the weather server. Each test instance starts the listener
 * on a port the system picks and writes that port to the process-wide ALTACOM_PORT variable, which
 * AltaCom's Port reads on each RemoteConnect. A test calls AutoOpen, connects, takes the link with
 * Accept and feeds readings with Send. The results arrive on Port's background reader thread, so
 * WaitFor polls for them.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Net;
using System.Net.Sockets;
using System.Reactive.Linq;
using System.Reflection;
using System.Text;
using System.Threading;
using AltaCom;
using LandaLia;
using LandaLia.Services;
using Xunit;

/// <summary>
/// Drives the add-in as Excel does, with a listener on the loopback playing the weather server; the
/// AltaCom port is pointed at it through its ALTACOM_PORT setting.
/// </summary>
public class WeatherAddInTests : IDisposable
{
    /// <summary>
    /// Port 0 lets the system choose a free port, which is read back from LocalEndpoint once the
    /// listener has started.
    /// </summary>
    readonly TcpListener _Server = new TcpListener(IPAddress.Loopback, 0);
    readonly WeatherAddIn _AddIn = new WeatherAddIn();

    public WeatherAddInTests()
    {
        _Server.Start();
        Environment.SetEnvironmentVariable("ALTACOM_PORT", ((IPEndPoint)_Server.LocalEndpoint).Port.ToString());
    }

    public void Dispose()
    {
        _AddIn.AutoClose();
        _Server.Stop();
    }

    /// <summary>
    /// Polls every 10 ms for up to five seconds, then asserts the condition once more, so a timeout
    /// fails the test instead of returning quietly.
    /// </summary>
    static void WaitFor(Func<bool> condition)
    {
        DateTime deadline = DateTime.Now.AddSeconds(5);
        while (!condition() && DateTime.Now < deadline)
            Thread.Sleep(10);
        Assert.True(condition());
    }

    TcpClient Accept()
    {
        // Waiting for Pending first means that if the add-in never connected, the test fails after
        // five seconds rather than blocking in AcceptTcpClient.
        WaitFor(_Server.Pending);
        return _Server.AcceptTcpClient();
    }

    static bool IsClosed(TcpClient link)
    {
        // ReadByte returns -1 once the peer has closed the connection; the five-second timeout
        // makes a link that is still open throw instead of hanging.
        link.ReceiveTimeout = 5000;
        return link.GetStream().ReadByte() == -1;
    }

    static void Send(TcpClient link, string line)
    {
        // The newline ends the line, since Port reads the stream with ReadLine and parses one
        // reading per line.
        byte[] bytes = Encoding.ASCII.GetBytes(line + "\n");
        link.GetStream().Write(bytes, 0, bytes.Length);
    }

    [Fact]
    public void LoadingConnectsUnloadingClosesAndLoadingAgainConnectsAgain()
    {
        _AddIn.AutoOpen();
        Assert.True(WeatherAddIn.ConnectToWeather("127.0.0.1"));
        TcpClient first = Accept();

        _AddIn.AutoClose();
        Assert.True(IsClosed(first));

        _AddIn.AutoOpen();
        Assert.True(WeatherAddIn.ConnectToWeather("127.0.0.1"));
        // The second connection is only checked as queued on the listener, not accepted.
        Assert.True(_Server.Pending());
    }

    [Fact]
    public void AValidAddressIsUsedAsItIsAndAnythingElseConnectsToLocalhost()
    {
        _AddIn.AutoOpen();
        // Nothing listens at 127.0.0.2, so a connection there fails ...
        Assert.False(WeatherAddIn.ConnectToWeather("127.0.0.2"));
        // ... while text that fails the address pattern goes to localhost, where the server is.
        Assert.True(WeatherAddIn.ConnectToWeather("127.0.0.256"));
        Assert.True(_Server.Pending());
    }

    [Fact]
    public void FunctionsCalledBeforeTheAddInIsLoadedReportFailure()
    {
        // AutoOpen is not called here, so each function returns its failure value.
        Assert.False(WeatherAddIn.ConnectToWeather("127.0.0.1"));
        Assert.Equal("Error setting AltaCom Driver", WeatherAddIn.AltaComDriver(1));
        Assert.False(WeatherAddIn.DisconnectFromWeather());
    }

    [Fact]
    public void DisconnectClosesTheConnection()
    {
        _AddIn.AutoOpen();
        WeatherAddIn.ConnectToWeather("127.0.0.1");
        TcpClient link = Accept();

        Assert.True(WeatherAddIn.DisconnectFromWeather());
        Assert.True(IsClosed(link));
        Assert.False(new Server().Client.IsConnected);
    }

    [Theory]
    [InlineData(1, "AltaCom4X", Port.DriverSetting.DriverAltaC4X)]
    [InlineData(2, "AltaCom4xR", Port.DriverSetting.DriverAltaC4XR)]
    [InlineData(7, "AltaCom II", Port.DriverSetting.DriverAltaC2)]
    public void AltaComDriverSetsThePortsDriver(int driver, string name, Port.DriverSetting setting)
    {
        _AddIn.AutoOpen();
        Assert.Equal(name, WeatherAddIn.AltaComDriver(driver));
        Assert.Equal(setting, new Server().Client.SetDriver);
    }

    [Fact]
    public void GetVersionGivesTheAddInsVersion()
    {
        Assert.Equal(typeof(WeatherAddIn).Assembly.GetName().Version.ToString(), WeatherAddIn.GetVersion());
    }

    [Fact]
    public void LiveCellsFollowEveryReadingAndSkipAllZeroReadings()
    {
        Func<object>[] cells =
        {
            WeatherAddIn.GetABP, WeatherAddIn.GetTEMP, WeatherAddIn.GetRH, WeatherAddIn.GetAA, WeatherAddIn.GetAH,
            WeatherAddIn.GetGR, WeatherAddIn.GetVP, WeatherAddIn.GetDP, WeatherAddIn.GetADR, WeatherAddIn.GetDA,
            WeatherAddIn.GetPA, WeatherAddIn.GetWD, WeatherAddIn.GetWS, WeatherAddIn.GetWG, WeatherAddIn.GetAL,
        };
        _AddIn.AutoOpen();
        // Before any reading, every topic still holds #N/A, the initial value of an ExcelAsyncUtil
        // topic.
        Assert.Equal("#N/A", WeatherAddIn.GetStatus());
        foreach (Func<object> cell in cells)
            Assert.Equal("#N/A", cell());
        Assert.Equal("#N/A", WeatherAddIn.GetCF());
        List<string> directions = new List<string>();
        WeatherAddIn.OnWD += e => directions.Add(e.Value);

        WeatherAddIn.ConnectToWeather("127.0.0.1");
        TcpClient link = Accept();
        Assert.Equal("Connected", WeatherAddIn.GetStatus());
        // Keys are matched to Weather's properties ignoring case, so Temp sets TEMP.
        Send(link, "ABP=29.92 Temp=77 RH=50 AA=1200 AH=1.5 GR=90 VP=0.45 DP=57 ADR=0.97 DA=1500 PA=-10 WD=90 WS=5 WG=8 AL=300");
        // CF is the last value a reading raises.
        WaitFor(() => !"#N/A".Equals(WeatherAddIn.GetCF()));

        Assert.Equal(new object[] { "29.92", "77", "50", "1200", "1.5", "90", "0.45", "57", "0.97", "1500", "-10", "90", "5", "8", "300" },
            Array.ConvertAll(cells, cell => cell()));
        // From this reading: sqrt((459.7 + 77) / 519.7) = 1.0162, times 29.92 / 29.92 = 1, times
        // 29.92 / (29.92 - 0.45) = 1.0153, gives 1.0317 to four places.
        Assert.Equal(1.0317, double.Parse((string)WeatherAddIn.GetCF()), 4);
        // DateTime.Parse throws if the status is not a date, which fails the test.
        DateTime.Parse((string)WeatherAddIn.GetStatus());

        // In this line ABP, Temp and RH are zero, and its 180 never reaches directions, which ends
        // as 90 then 270.
        Send(link, "ABP=0 Temp=0 RH=0 WD=180");
        Send(link, "ABP=30 Temp=70 RH=40 WD=270");
        WaitFor(() => directions.Count == 2 && "270".Equals(WeatherAddIn.GetWD()));
        Assert.Equal(new[] { "90", "270" }, directions);
    }

    [Fact]
    public void ALiveCellsHandlerGoesWithTheTopicExcelDrops()
    {
        BindingFlags hidden = BindingFlags.NonPublic | BindingFlags.Static;
        // Reads the private static source and event fields by reflection and counts the event's
        // handlers, giving 0 when it has none.
        var source = (Func<IObserver<string>, IDisposable>)typeof(WeatherAddIn).GetField("WD_Observable", hidden).GetValue(null);
        Func<int> handlers = () => ((Delegate)typeof(WeatherAddIn).GetField("OnWD", hidden).GetValue(null))?.GetInvocationList().Length ?? 0;
        int before = handlers();

        // Subscribing through Observable.Create adds one handler to OnWD, and disposing the
        // subscription removes it again.
        IDisposable topic = Observable.Create(source).Subscribe(value => { });
        Assert.Equal(before + 1, handlers());
        topic.Dispose();
        Assert.Equal(before, handlers());
    }
}
