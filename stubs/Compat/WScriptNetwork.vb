' Stand-in for the WScript.Network COM object, which is not to be had here: CreateObject finds it by
' its ProgId. SetDefaultPrinter makes an installed printer the CUPS default.
Imports System.Runtime.InteropServices

Namespace WScript
    <ProgId("WScript.Network")>
    Public Class Network
        Public Sub SetDefaultPrinter(ByVal printerName As String)
            For Each name As String In PrinterSettings.InstalledPrinters
                If name = printerName Then
                    CupsDefault.MakeDefault(printerName)
                    Exit Sub
                End If
            Next
            Throw New ArgumentException("The printer name is invalid: " & printerName)
        End Sub
    End Class
End Namespace
