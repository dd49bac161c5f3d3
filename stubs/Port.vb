' Stand-in for the part of SerialPort that Mono 6.8 leaves out: setting ReceivedBytesThreshold
' throws NotImplementedException there, and DataReceived is never raised. SR4 and SPuni set the
' threshold around their exchanges and SR4's terminal reads the port in DataReceived, so their
' SerialPort1 is this Port, which keeps the value and raises the event as .NET does: on a worker
' thread, while the port is open and holds at least ReceivedBytesThreshold bytes.
' Compiled into the program by src/EvteRio.vbproj.
Friend Class Port
    Inherits System.IO.Ports.SerialPort
    Public Shadows Property ReceivedBytesThreshold As Integer = 1
    Public Shadows Event DataReceived As System.IO.Ports.SerialDataReceivedEventHandler
    Public Sub New(container As System.ComponentModel.IContainer)
        container.Add(Me)
        Dim watcher As New System.Threading.Thread(AddressOf Watch) With {.IsBackground = True}
        watcher.Start()
    End Sub

    ''' <summary>Watches the port until its form's container disposes it.</summary>
    Private Sub Watch()
        Do While Site IsNot Nothing
            Try
                If IsOpen AndAlso BytesToRead >= ReceivedBytesThreshold Then RaiseEvent DataReceived(Me, Nothing)
            Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is System.IO.IOException
            End Try
            System.Threading.Thread.Sleep(20)
        Loop
    End Sub
End Class
