' Stand-in for the speed-display sign (a device, not rebuilt here). It answers the program's
' serial commands as listed in shared/device-protocol.md and keeps its own state: a running
' clock, the settings, the time zones, the colours, the measured records and the uploaded
' pictures. Nothing it returns is canned: every reply comes from what it was sent or holds.
' Like the device it has two modes: `n` enters command mode; `m` or 60 s without a byte from the
' program leaves it. Only in measuring mode does it count vehicles, and the SR4 then also writes
' one measurement line per vehicle.
' Run: mono Sign.exe <pty> SR4 | GRM <version> <type code>
Imports System.IO
Imports System.Text
Imports System.Threading

Public Class Sign
    Public ReadOnly Model As String
    Public ReadOnly Version As String
    Public ReadOnly Typ As Integer
    Public ReadOnly Settings As New Dictionary(Of String, String)
    Public ReadOnly Zones As New Dictionary(Of Integer, String())
    Public ReadOnly Colours As New Dictionary(Of String, String)
    Public ReadOnly Records As New List(Of Byte)
    Public ReadOnly Pictures As New Dictionary(Of Integer, Byte())
    Private ClockBase As DateTime = DateTime.Now
    Private ClockSet As DateTime = DateTime.Now
    Private LineIn, LineOut As Stream
    Private Command As Boolean
    Private LastByte As DateTime

    Public Sub New(model As String, Optional version As String = "1.00", Optional typ As Integer = 0)
        Me.Model = model : Me.Version = version : Me.Typ = typ
        For Each k In {"SU=020", "SO=250", "SB=000", "SN=000", "SH=0", "SL1=050", "SL2=055", "SLP=000", "SW0=000", "SW1=000", "SW2=000", "SW3=000", "SWZ=000"}
            Settings(k.Split("="c)(0)) = k.Split("="c)(1)
        Next
        For z = 1 To 5
            Zones(z) = {"2", "00:00", "000", "000", "000", "000", "000"}
        Next
    End Sub

    ''' <summary>The clock that st/sd set and t/d read; it runs on from the moment it was set.</summary>
    Public ReadOnly Property Clock As DateTime
        Get
            Return ClockBase + (DateTime.Now - ClockSet)
        End Get
    End Property

    Private Sub SetClock(value As DateTime)
        ClockBase = value : ClockSet = DateTime.Now
    End Sub

    ''' <summary>Zones and WT masks: GR33 always, other models from 6.198, of which the program reads 3 characters.</summary>
    Public ReadOnly Property V62 As Boolean
        Get
            Return Typ = 132 Or Typ = 134 Or Typ = 166 Or Val(Left(Version, 3)) >= 6.198
        End Get
    End Property

    ''' <summary>Bytes of one picture for the model's type code; 0 where it takes none.</summary>
    Public ReadOnly Property PictureSize As Integer
        Get
            Select Case Typ
                Case 132, 134, 166 : Return 640
                Case 82, 114, 83, 146, 178, 147 : Return 2304
                Case 2, 198, 230, 199 : Return 3072
                Case 210, 242, 211 : Return 3840
            End Select
            Return 0
        End Get
    End Property

    ''' <summary>Measuring mode: never in command mode, or 60 s since the program's last byte.</summary>
    Public ReadOnly Property Measuring As Boolean
        Get
            Return Not Command OrElse (DateTime.Now - LastByte).TotalSeconds >= 60
        End Get
    End Property

    ''' <summary>
    ''' In measuring mode, counts a passing vehicle: day, hour, minute, speed and direction, 5
    ''' bytes. The SR4 also writes its measurement line, "-" first for direction 2: speed, length
    ''' and the time the vehicle took to pass.
    ''' </summary>
    Public Sub Measure(speed As Integer, Optional direction As Integer = 1, Optional length As Double = 4.5)
        If Not Measuring Then Return
        SyncLock Records
            Dim c = Clock
            Records.AddRange({CByte(c.Day), CByte(c.Hour), CByte(c.Minute), CByte(speed), CByte(direction)})
        End SyncLock
        If Model = "SR4" AndAlso LineOut IsNot Nothing Then
            Dim inv = Globalization.CultureInfo.InvariantCulture
            Send(If(direction = 2, "-", "") & speed.ToString("000") & "km/h " & length.ToString("0.0", inv) & "m " & (length * 3.6 / speed).ToString("0.00", inv) & "sec" & vbCrLf)
        End If
    End Sub

    ''' <summary>The settings text that v,e returns, built from what the sign holds.</summary>
    Public Function SettingsText() As String
        Dim s = Settings
        If Model = "SR4" Then
            Return "VE: SR4 " & Version & " H=01 SU=" & s("SU") & " SO=" & s("SO") & " SN=" & s("SN") & " ID=0000000000000000000" & vbCrLf
        End If
        Dim t As New StringBuilder("VER GRM V" & Version & " SG " & Typ.ToString("000"))
        If V62 Then t.Append(" WT=" & If(s.ContainsKey("SWT"), s("SWT"), Weekday(Clock, FirstDayOfWeek.Monday).ToString))
        t.Append(" SU:" & s("SU") & " SO:" & s("SO"))
        If V62 Then t.Append(" SWZ:" & s("SWZ"))
        t.Append(" SB:" & s("SB") & " SN:" & s("SN") & " SL1:" & s("SL1") & " SL2:" & s("SL2"))
        t.Append(" SW0:" & s("SW0") & " SW1:" & s("SW1") & " SW2:" & s("SW2") & " SW3:" & s("SW3"))
        For n = 1 To If(V62, 5, 4)
            Dim z = Zones(n)
            t.Append(" SZ" & n & " " & z(0) & " " & z(1) & If(V62, " WT:" & z(2), "") & " W3:" & z(3) & " P0:" & z(4) & " P1:" & z(5) & " P2:" & z(6))
        Next
        t.Append(" U=12.6V H=" & (Records.Count \ 5).ToString("00000") & vbCrLf)
        Return t.ToString
    End Function

    ''' <summary>Opens the sign's end of the line and answers on a background thread.</summary>
    Public Sub Attach(path As String)
        LineIn = New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        LineOut = New FileStream(path, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Dim worker As New Thread(AddressOf Serve) With {.IsBackground = True}
        worker.Start()
    End Sub

    ''' <summary>Puts bytes on the line from the sign's side, in one write.</summary>
    Public Sub Send(data As Byte())
        SyncLock LineOut
            LineOut.Write(data, 0, data.Length)
            LineOut.Flush()
        End SyncLock
    End Sub

    Public Sub Send(text As String)
        Send(Encoding.ASCII.GetBytes(text))
    End Sub

    Private Function GetByte() As Integer
        Dim b = LineIn.ReadByte()
        If b < 0 Then Throw New EndOfStreamException
        Command = Not Measuring
        LastByte = DateTime.Now
        Return b
    End Function

    Private Function Take(n As Integer) As String
        Dim s = ""
        For i = 1 To n
            s &= Chr(GetByte())
        Next
        Return s
    End Function

    Private Sub Serve()
        Try
            Do
                Answer(Chr(GetByte()))
            Loop
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ObjectDisposedException
        End Try
    End Sub

    Private Sub Answer(c As Char)
        Dim ok = vbCrLf & "OK" & vbCrLf
        Select Case c
            Case "v"c
                If Take(1) = "o" Then Send("VO= 12.6V" & vbCrLf) Else Send(SettingsText())
            Case "n"c : Command = True : Send("N OK" & vbCrLf)
            Case "m"c : Command = False : Send("M OK" & vbCrLf)
            Case "a"c : Send("HEX" & (Records.Count \ 5 + If(Model = "SR4", 5, 0)).ToString("X6") & vbCrLf)
            Case ChrW(&H15)
                Dim dump As New List(Of Byte)
                SyncLock Records
                    dump.AddRange(Records)
                End SyncLock
                dump.AddRange(Enumerable.Repeat(CByte(&H1A), 10))
                Send(dump.ToArray)
            Case "l"c
                Send("L?" & vbCrLf)
                If Take(1) = "l" Then
                    SyncLock Records
                        Records.Clear()
                    End SyncLock
                    Send("OK" & vbCrLf)
                End If
            Case "d"c : Send(Clock.ToString("dd.MM.yy") & vbCrLf)
            Case "t"c : Send(Clock.ToString(If(Model = "SR4", "HH:mm:ss", "HH:mm")) & vbCrLf)
            Case "c"c
                Dim key = Take(1) & UCase(Take(1))
                Colours(key) = Take(3)
                Send("C" & key & Colours(key) & ok)
            Case "s"c : SetCommand(Chr(GetByte()), ok)
        End Select
    End Sub

    Private Sub SetCommand(c As Char, ok As String)
        Select Case c
            Case "t"c
                Dim hm = Take(2) & ":" & Take(2)
                SetClock(Clock.Date + TimeSpan.Parse(hm))
                Send("ST" & hm & vbCrLf & hm & If(Model = "SR4", ":00", "") & vbCrLf)
            Case "d"c
                Dim d = Take(2) & "." & Take(2) & "." & Take(2)
                SetClock(DateTime.ParseExact(d, "dd.MM.yy", Globalization.CultureInfo.InvariantCulture) + Clock.TimeOfDay)
                Send("SD" & d & vbCrLf & d & vbCrLf)
            Case "u"c, "o"c
                Dim key = "S" & UCase(c)
                Settings(key) = Take(3)
                Send(key & Settings(key) & ok)
            Case "b"c
                Dim v = Take(2)
                Settings("SB") = "0" & v
                Send("SB" & v & ok)
            Case "n"c, "h"c
                Dim key = "S" & UCase(c)
                Dim v = Take(1)
                Settings(key) = If(c = "n"c, "00" & v, v)
                Send(key & v & ok)
            Case "l"c
                Dim key = "SL" & UCase(Take(1))
                Settings(key) = Take(3)
                Send(key & Settings(key) & ok)
            Case "w"c
                Dim k = Take(1)
                Select Case k
                    Case "t", "z"
                        Dim v = Take(1)
                        Settings("SW" & UCase(k)) = If(k = "z", "00" & v, v)
                        Send("SW" & UCase(k) & v & ok)
                    Case "3"
                        Settings("SW3") = Take(3)
                        Send("SW3: " & Settings("SW3") & ok)
                    Case Else
                        Settings("SW" & k) = Take(3)
                        Send("SW" & k & " Pic:" & Settings("SW" & k) & ok)
                End Select
            Case "z"c : ZoneCommand(CInt(Take(1)), Take(1), ok)
            Case "p"c : PictureCommand(Take(3), ok)
        End Select
    End Sub

    ''' <summary>
    ''' Zone n: mode 2 sends nothing more; mode 0 its start time (and WT mask in V62); mode 1 also
    ''' the mode flags and three pictures. What a mode does not send keeps its old value.
    ''' </summary>
    Private Sub ZoneCommand(n As Integer, mode As String, ok As String)
        Dim z = Zones(n)
        z(0) = mode
        Dim reply = "SZ" & n & " " & mode
        If mode <> "2" Then
            z(1) = Take(2) & ":" & Take(2)
            reply &= " " & z(1)
            If V62 Then z(2) = Take(3) : reply &= " WT:" & z(2)
        End If
        If mode = "1" Then
            For i = 3 To 6
                z(i) = Take(3)
            Next
            reply &= " W3:" & z(3) & " P0:" & z(4) & " P1:" & z(5) & " P2:" & z(6)
        End If
        Send(reply & ok)
    End Sub

    ''' <summary>Picture upload: confirms the number, then echoes each block and stores the payload.</summary>
    Private Sub PictureCommand(number As String, ok As String)
        Send("SP" & number & ok)
        Dim block = If(PictureSize = 640, 160, 256)
        Dim data(PictureSize - 1) As Byte
        For i = 0 To PictureSize - 1 Step block
            For j = 0 To block - 1
                data(i + j) = CByte(GetByte())
            Next
            Dim echo(block - 1) As Byte
            Array.Copy(data, i, echo, 0, block)
            Send(echo)
        Next
        Pictures(CInt(number)) = data
    End Sub

    ''' <summary>Serves one line until it closes, a vehicle passing every few seconds.</summary>
    Public Shared Sub Main(args As String())
        Dim sign As New Sign(args(1), If(args.Length > 2, args(2), "1.00"), If(args.Length > 3, CInt(args(3)), 0))
        sign.Attach(args(0))
        Dim traffic As New Random
        Do
            sign.Measure(traffic.Next(20, 80), traffic.Next(1, 3), traffic.Next(30, 120) / 10)
            Thread.Sleep(5000)
        Loop
    End Sub
End Class
