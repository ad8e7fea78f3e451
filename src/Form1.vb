' Drives the RTS and DTR control lines of a serial port from sim telemetry that a SimAdapter
' client control receives from a server on this machine. Form1_Load lists the serial ports,
' restores the saved thresholds, checkbox choices and port name, opens the port, connects the
' client and then attaches recieve to its ReceivingData event. Each packet that reaches recieve
' updates four flags kept in fields: two shift flags, pit and a blinking limiter flag. RTS goes
' high when any flag ticked in the first checkbox group is set, and DTR does the same for the
' second group. Closing the form sends a last string, closes the port, saves the settings and
' disconnects.
Imports SimAdapter


Public Class Form1

    Dim Simlight As String

    Dim SimlightON As String

    Dim nextpos As Integer

    Dim endpos As Integer

    Dim AKCOM As String

    Dim COMSELE As String

    Dim returndata As String

    ''' <summary>
    ''' One port object is shared by load, recieve, the list selection and closing, and its RTS and
    ''' DTR lines are the only outputs driven by telemetry.
    ''' </summary>
    Dim comport As New System.IO.Ports.SerialPort()

    Dim msg As String
    Dim title As String
    Dim style As MsgBoxStyle
    Dim response As MsgBoxResult

    Dim DUMMY As String

    Dim Timecom As Integer

    Dim RPMSAVE As String

    Dim LIGHTS As Byte
    Dim LIGHTSSET As String

    Dim GEARSET As String

    Dim SPEEDKmh As Integer
    Dim SpeGaugeCal As Integer
    Private SperpmGauge As String
    Private SpeGauge As String

    Dim Maxrpmset As String
    Dim Maxrpmset2 As String
    Dim rpmGaugeCal As Integer
    Private rpmGauge As String

    Private SIMBOXON As String


    ''' <summary>
    ''' These flags are kept in fields, not locals, so the limiter blink state survives from one
    ''' packet to the next.
    ''' </summary>
    Dim Shift1 As Integer
    Dim Shift2 As Integer

    Dim Pitstat As Integer

    Dim Spelim As Integer

    ''' <summary>
    ''' Counts the packets received while the speed limiter is on, and so paces the blink.
    ''' </summary>
    Dim Count As Integer


    Private Sub SimAdapterClientControl1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimAdapterClientControl1.Load

    End Sub

    ''' <summary>
    ''' Runs once per telemetry packet. A shift flag follows the game's shift light when its text
    ''' box is empty, and otherwise comes from comparing RPM with the typed limit. For example,
    ''' "7500" with RPM 7600 gives Shift1 = 1, while RPM 7500 gives 0 because the test is strictly
    ''' greater.
    ''' </summary>
    Sub recieve(ByVal sender As System.Object, ByVal e As SimAdapter.Framework.Network.ReceivingDataEventArgs)

        Dim RPMT As Integer
        Dim MAXRPMT As Integer
        Dim Gear As Integer

        Dim GAR As String

        Dim Pitlimit As Boolean
        Dim Splimit As Boolean

        Dim WaterT As Integer
        Dim OilT As Integer
        Dim SPEED As Integer
        Dim Shiftlight As Integer

        RPMT = e.Data.RPM
        MAXRPMT = e.Data.MaxRPM
        Gear = e.Data.Gear
        Pitlimit = e.Data.Pit
        Splimit = e.Data.SpeedLimiter
        WaterT = CInt(e.Data.WaterTemp)
        OilT = CInt(e.Data.OilTemp)
        SPEED = CInt(e.Data.Speed)
        Shiftlight = CInt(e.Data.ShiftLight)

        If TextBox1.Text = "" Then
            If Shiftlight = True Then
                Shift1 = 1
            Else
                Shift1 = 0
            End If
        Else
            ' Val stores a number in a String field, and the comparison below is numeric because
            ' VB converts the string to Double against an Integer. Text with no leading digits
            ' gives 0, so any positive RPM sets the flag.
            Maxrpmset = Val(TextBox1.Text)
            If RPMT > Maxrpmset Then
                Shift1 = 1
            Else
                Shift1 = 0
            End If
        End If

        If TextBox2.Text = "" Then
            If Shiftlight = True Then
                Shift2 = 1
            Else
                Shift2 = 0
            End If
        Else
            Maxrpmset2 = Val(TextBox2.Text)
            If RPMT > Maxrpmset2 Then
                Shift2 = 1
            Else
                Shift2 = 0
            End If
        End If

        Label2.Text = MAXRPMT

        If Pitlimit = True Then
            Label4.Text = "Pits"
            Pitstat = 1
        Else
            Label4.Text = "-"
            Pitstat = 0
        End If

        ' Blinks while the limiter is on. Starting from Count 3, the next packet makes Count 4,
        ' then resets it to 0 and sets Spelim to 1. Counts 1 and 2 hold that state, and count 3
        ' toggles it again, so each state lasts three packets.
        If Splimit = True Then
            Label5.Text = " ON"
            Count = Count + 1
            If Count > 2 Then
                Count = 0
                If Spelim = 0 Then
                    Spelim = 1
                Else
                    Spelim = 0
                End If
            End If
        Else
            Label5.Text = "OFF"
            ' Priming Count to 3 makes the first packet with the limiter on pass the Count > 2
            ' test and light the flag at once.
            Count = 3
            Spelim = 0
        End If

        Label3.Text = RPMT

        If comport.IsOpen Then
            ' And binds tighter than Or, so each checkbox gates only the flag paired with it.
            ' CheckBox1 to 4 map shift 1, shift 2, pit and limiter onto RTS.
            If CheckBox1.CheckState = CheckState.Checked And Shift1 = 1 Or CheckBox2.CheckState = CheckState.Checked And Shift2 = 1 Or _
                CheckBox3.CheckState = CheckState.Checked And Pitstat = 1 Or CheckBox4.CheckState = CheckState.Checked And Spelim = 1 Then
                comport.RtsEnable = True
            Else
                comport.RtsEnable = False
            End If

            ' The same rule applies to DTR, with CheckBox8, 7, 6 and 5 in that order.
            If CheckBox8.CheckState = CheckState.Checked And Shift1 = 1 Or CheckBox7.CheckState = CheckState.Checked And Shift2 = 1 Or _
                CheckBox6.CheckState = CheckState.Checked And Pitstat = 1 Or CheckBox5.CheckState = CheckState.Checked And Spelim = 1 Then
                comport.DtrEnable = True
            Else
                comport.DtrEnable = False
            End If

        End If

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The blank entry at index 0 means real port names start at index 1, which the default
        ' choice below relies on.
        ListBox1.Items.Insert(0, "")

        Dim Computerport As String
        For Each Computerport In My.Computer.Ports.SerialPortNames
            ListBox1.Items.Add(Computerport)
        Next
        endpos = My.Computer.Ports.SerialPortNames.Count

        COMSELE = GetSetting("Simlight", "Myini", "COMPORT", "")

        TextBox1.Text = GetSetting("Simlight", "Myini", "MAXRPM", "")

        TextBox2.Text = GetSetting("Simlight", "Myini", "MAXRPM2", "")

        ' These read back the numeric CheckState strings saved at close. CInt throws on text that
        ' is not a number.
        CheckBox1.CheckState = CInt(GetSetting("Simlight", "Myini", "REDLSH1", "1"))
        CheckBox2.CheckState = CInt(GetSetting("Simlight", "Myini", "REDLSH2", "0"))
        CheckBox3.CheckState = CInt(GetSetting("Simlight", "Myini", "REDLPIT", "0"))
        CheckBox4.CheckState = CInt(GetSetting("Simlight", "Myini", "REDLSPE", "1"))

        CheckBox8.CheckState = CInt(GetSetting("Simlight", "Myini", "BLULSH1", "0"))
        CheckBox7.CheckState = CInt(GetSetting("Simlight", "Myini", "BLULSH2", "0"))
        CheckBox6.CheckState = CInt(GetSetting("Simlight", "Myini", "BLULPIT", "1"))
        CheckBox5.CheckState = CInt(GetSetting("Simlight", "Myini", "BLULSPE", "1"))

        Label17.Text = COMSELE

        endpos = My.Computer.Ports.SerialPortNames.Count
        If endpos = 0 Then

            msg = "COMPORT MISSING !"
            style = MsgBoxStyle.OkOnly
            title = "COMPORT"
            response = MsgBox(msg, style, title)
        Else
            If COMSELE = "" Then
                ' With no saved port, the first listed port is used.
                COMSELE = ListBox1.Items(1)
            End If
            comport.PortName = COMSELE
            ' Open throws for a port that is busy or gone; the check below then reports it.
            Try
                comport.Open()
            Catch
            End Try
            If comport.IsOpen Then
            Else
                comport.Close()
                msg = "COMPORT BUSY !"
                style = MsgBoxStyle.OkOnly
                title = "COMERROR"
                response = MsgBox(msg, style, title)
            End If

        End If

        SimAdapterClientControl1.ServerIP = System.Net.IPAddress.Loopback
        SimAdapterClientControl1.ServerPort = 9090
        SimAdapterClientControl1.ClientPort = 9092
        SimAdapterClientControl1.Connect()

        ' The handler is attached after Connect, so packets arriving before this line are not
        ' passed to recieve.
        AddHandler SimAdapterClientControl1.ReceivingData, AddressOf recieve

    End Sub

    Private Sub Form1_Closing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosing

        If comport.IsOpen Then

            ' This runs only while the port is open, since SerialPort.Write throws on a closed
            ' port.
            comport.Write("A0Q")
            comport.Close()

        End If

        SaveSetting("Simlight", "Myini", "MAXRPM", TextBox1.Text)

        SaveSetting("Simlight", "Myini", "MAXRPM2", TextBox2.Text)

        SaveSetting("Simlight", "Myini", "REDLSH1", CInt(CheckBox1.CheckState))
        SaveSetting("Simlight", "Myini", "REDLSH2", CInt(CheckBox2.CheckState))
        SaveSetting("Simlight", "Myini", "REDLPIT", CInt(CheckBox3.CheckState))
        SaveSetting("Simlight", "Myini", "REDLSPE", CInt(CheckBox4.CheckState))

        SaveSetting("Simlight", "Myini", "BLULSH1", CInt(CheckBox8.CheckState))
        SaveSetting("Simlight", "Myini", "BLULSH2", CInt(CheckBox7.CheckState))
        SaveSetting("Simlight", "Myini", "BLULPIT", CInt(CheckBox6.CheckState))
        SaveSetting("Simlight", "Myini", "BLULSPE", CInt(CheckBox5.CheckState))


        ' Label17 always matches the last choice, so picking the blank entry saves an empty name
        ' and the next start falls back to the first port.
        SaveSetting("Simlight", "Myini", "COMPORT", Label17.Text)
        SimAdapterClientControl1.Disconnect()
    End Sub

    ''' <summary>
    ''' The port is closed first because PortName cannot change while it is open. Choosing the blank
    ''' entry leaves the old name in place, so Open retries the same port.
    ''' </summary>
    Private Sub Listbox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        If comport.IsOpen Then
            comport.Close()
        End If
        COMSELE = ListBox1.SelectedItem
        Label17.Text = COMSELE
        If COMSELE <> "" Then
            comport.PortName = COMSELE
        End If
        Try
            comport.Open()
        Catch
            msg = "COMPORT BUSY !"
            style = MsgBoxStyle.OkOnly
            title = "COMERROR"
            response = MsgBox(msg, style, title)
        End Try

    End Sub

End Class
