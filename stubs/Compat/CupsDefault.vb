''' <summary>Sets the default printer of this machine's CUPS, for the printer stand-ins.</summary>
Friend Module CupsDefault
    Friend Sub MakeDefault(ByVal printerName As String)
        Dim info As New ProcessStartInfo("lpoptions", "-d """ & printerName & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using lp As Process = Process.Start(info)
            lp.StandardOutput.ReadToEnd()
            lp.WaitForExit()
        End Using
        ' Mono keeps the default it read first until the printer list is read again.
        Dim count As Integer = PrinterSettings.InstalledPrinters.Count
    End Sub
End Module
