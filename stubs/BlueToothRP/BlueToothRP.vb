' Stand-in for BlueToothRP.exe, the Bluetooth receiver that delivers print jobs into the drop
' folder: the real one drives a Bluetooth device that is not to be had here. This stand-in only
' stays running until it is stopped, so that MainCR.startTimerandBT finds it started.
Module BlueToothRP
    Sub Main()
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub
End Module
