' Stand-in for the part of SerialPort that Mono 6.8 leaves out: setting ReceivedBytesThreshold
' throws NotImplementedException there (and DataReceived is never raised). SR4 and SPuni set the
' threshold around their exchanges, so their SerialPort1 is this Port, which keeps the value.
' Compiled into the program by src/EvteRio.vbproj.
Friend Class Port
    Inherits System.IO.Ports.SerialPort
    Public Shadows Property ReceivedBytesThreshold As Integer = 1
    Public Sub New(container As System.ComponentModel.IContainer)
        container.Add(Me)
    End Sub
End Class
