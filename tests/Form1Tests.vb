Imports System.IO.Ports
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports System.Windows.Forms
Imports SimAdapter.Framework.Network
Imports WindowsApplication1
Imports Xunit

' The ports are fixed and there is one UI, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs the real Form1 among the stand-ins that stubs/run brings up, and plays the SimAdapter server
' on 127.0.0.1:9090 itself.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly server As New UdpClient(New IPEndPoint(IPAddress.Loopback, 9090))
    Private client As IPEndPoint
    Private form As Form1
    Private samples As Integer

    ' Stores the settings as Name=Value pairs, with COMPORT at a stand-in port, shows the form and
    ' returns what the server received from it.
    Private Function Start(ByVal ParamArray settings() As String) As String
        SaveSetting("Simlight", "Myini", "COMPORT", "/dev/ttyUSB0")
        For Each setting In settings
            Dim parts = setting.Split("="c)
            SaveSetting("Simlight", "Myini", parts(0), parts(1))
        Next
        form = New Form1
        form.Show()
        AddHandler CType(Control("SimAdapterClientControl1"), SimAdapterClientControl).ReceivingData,
            Sub(sender, e) samples += 1
        Return Receive()
    End Function

    Private Function Receive() As String
        server.Client.ReceiveTimeout = 10000
        Return Encoding.ASCII.GetString(server.Receive(client))
    End Function

    ' Sends one sample and waits until the form has handled it.
    Private Sub Send(ByVal sample As String)
        Dim before = samples
        Dim bytes = Encoding.ASCII.GetBytes(sample & vbLf)
        server.Send(bytes, bytes.Length, client)
        Dim deadline = DateTime.Now.AddSeconds(10)
        Do While samples = before AndAlso DateTime.Now < deadline
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Assert.NotEqual(before, samples)
    End Sub

    Private Function Control(ByVal name As String) As Control
        Return form.Controls(name)
    End Function

    Private Function Port() As SerialPort
        Return GetType(Form1).GetField("comport", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    ' Label17 shows the given text, and the given port is open.
    Private Sub AssertPort(ByVal shown As String, ByVal portName As String)
        Assert.Equal(shown, Control("Label17").Text)
        Assert.True(Port.IsOpen)
        Assert.Equal(portName, Port.PortName)
    End Sub

    ' Max rpm, rpm, pit and speed limiter as shown.
    Private Function Telemetry() As String()
        Return {Control("Label2").Text, Control("Label3").Text, Control("Label4").Text, Control("Label5").Text}
    End Function

    <Fact>
    Public Sub StartRestoresSettingsOpensThePortAndConnects()
        Dim connect = Start("MAXRPM=7500", "MAXRPM2=", "REDLSH1=0", "REDLSH2=1", "REDLPIT=1", "REDLSPE=0",
                            "BLULSH1=1", "BLULSH2=0", "BLULPIT=1", "BLULSPE=0")

        Assert.Equal("CONNECT " & vbLf, connect)
        Assert.Equal(9092, client.Port)
        Dim ports = CType(Control("ListBox1"), ListBox).Items
        Assert.Equal("", ports(0))
        Assert.Contains("/dev/ttyUSB0", ports.Cast(Of String))
        Assert.Contains("/dev/ttyUSB1", ports.Cast(Of String))
        Assert.Equal("7500", Control("TextBox1").Text)
        Assert.Equal("", Control("TextBox2").Text)
        Dim checkedBoxes = From box In form.Controls.OfType(Of CheckBox)() Where box.Checked Select box.Name Order By Name
        Assert.Equal({"CheckBox2", "CheckBox3", "CheckBox6", "CheckBox8"}, checkedBoxes)
        AssertPort("/dev/ttyUSB0", "/dev/ttyUSB0")
    End Sub

    <Fact>
    Public Sub TelemetryShowsMaxRpmRpmPitAndLimiter()
        Start()
        Send("RPM=7600 MaxRPM=8000 Pit=1 SpeedLimiter=1")
        Assert.Equal({"8000", "7600", "Pits", " ON"}, Telemetry())
        Send("RPM=10 MaxRPM=8000")
        Assert.Equal({"8000", "10", "-", "OFF"}, Telemetry())
    End Sub

    ' LED 1 (RTS) shows shift 1 and the limiter, LED 2 (DTR) shift 2 and pit; shift 1 is set at
    ' 7500 rpm and shift 2's box is empty, so it follows the adapter's shift light.
    <Fact>
    Public Sub LedsFollowTheirCheckboxRows()
        Start("MAXRPM=7500", "MAXRPM2=", "REDLSH1=1", "REDLSH2=0", "REDLPIT=0", "REDLSPE=1",
              "BLULSH1=0", "BLULSH2=1", "BLULPIT=1", "BLULSPE=0")
        Dim steps = {
            ("RPM=7500", False, False),
            ("RPM=7501", True, False),
            ("RPM=0 ShiftLight=1", False, True),
            ("RPM=0", False, False),
            ("Pit=1", False, True),
            ("SpeedLimiter=1", True, False), ("SpeedLimiter=1", True, False), ("SpeedLimiter=1", True, False),
            ("SpeedLimiter=1", False, False), ("SpeedLimiter=1", False, False), ("SpeedLimiter=1", False, False),
            ("SpeedLimiter=1", True, False)}
        For Each [step] In steps
            Send([step].Item1)
            Assert.Equal(([step].Item1, [step].Item2, [step].Item3), ([step].Item1, Port.RtsEnable, Port.DtrEnable))
        Next
    End Sub

    <Fact>
    Public Sub PortChoiceReopensThePort()
        Start()
        Dim list = CType(Control("ListBox1"), ListBox)
        list.SelectedItem = "/dev/ttyUSB1"
        AssertPort("/dev/ttyUSB1", "/dev/ttyUSB1")

        list.SelectedIndex = 0
        AssertPort("", "/dev/ttyUSB1")
    End Sub

    ' A port that is gone is reported at start and when picked again, and the form runs on.
    <Fact>
    Public Sub MissingPortIsReported()
        Dim reports = 0
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
        AddHandler closer.Tick, Sub()
                                    For Each box In Application.OpenForms.OfType(Of Form).Where(Function(f) f.Text = "COMERROR").ToList()
                                        reports += 1
                                        box.Close()
                                    Next
                                End Sub
        Assert.Equal("CONNECT " & vbLf, Start("COMPORT=/dev/ttyUSB9"))
        Assert.Equal(1, reports)
        Assert.False(Port.IsOpen)

        CType(Control("ListBox1"), ListBox).SelectedIndex = 0
        Assert.Equal(2, reports)
        Assert.False(Port.IsOpen)
        closer.Dispose()
    End Sub

    <Fact>
    Public Sub ClosingSavesSettingsAndDisconnects()
        Start("MAXRPM=7500", "MAXRPM2=", "BLULSPE=0")
        Control("TextBox2").Text = "8100"
        CType(Control("CheckBox5"), CheckBox).Checked = True
        Dim serialPort = Port()
        form.Close()

        Assert.Equal("DISCONNECT" & vbLf, Receive())
        Assert.False(serialPort.IsOpen)
        Assert.Equal("7500", GetSetting("Simlight", "Myini", "MAXRPM"))
        Assert.Equal("8100", GetSetting("Simlight", "Myini", "MAXRPM2"))
        Assert.Equal("1", GetSetting("Simlight", "Myini", "BLULSPE"))
        Assert.Equal("/dev/ttyUSB0", GetSetting("Simlight", "Myini", "COMPORT"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing AndAlso Not form.IsDisposed Then form.Close()
        server.Close()
    End Sub

End Class
