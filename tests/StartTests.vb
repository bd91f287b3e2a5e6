''' <summary>
''' Starting shows the title, leaves the poll timer running and launches the BlueToothRP receiver,
''' which pgrep must find within five seconds.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartShowsTitleStartsReceiverAndPolls()
        OnUiThread(Sub()
                       Dim main As MainCR = StartProgram()
                       Assert.Equal("Ralvatra Express Plus Remote Bluetooth Printer", main.Text)
                       Assert.True(main.Timer1.Enabled)
                       Assert.True(WaitFor(Function() ExitCode("pgrep", "-f BlueToothRP.exe") = 0, 5), "BlueToothRP is not running")
                   End Sub)
    End Sub
End Class
