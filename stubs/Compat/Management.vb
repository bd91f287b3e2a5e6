' Stand-in for WMI's Win32_Printer through System.Management, which Mono does not implement: one
' ManagementObject per installed printer, and SetDefaultPrinter makes it the CUPS default.
Namespace System.Management
    ''' <summary>
    ''' Only queries ending in Win32_Printer work here, while System.Management runs any WQL query.
    ''' </summary>
    Public Class ManagementObjectSearcher
        Public Sub New(ByVal queryString As String)
            If Not queryString.EndsWith("Win32_Printer", StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException(queryString)
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim printers As New ManagementObjectCollection
            For Each name As String In PrinterSettings.InstalledPrinters
                printers.Add(New ManagementObject(name))
            Next
            Return printers
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObject
        Private ReadOnly printerName As String

        Friend Sub New(ByVal printerName As String)
            Me.printerName = printerName
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                If propertyName <> "Name" Then Throw New KeyNotFoundException(propertyName)
                Return printerName
            End Get
        End Property

        Public Function InvokeMethod(ByVal methodName As String, ByVal args() As Object) As Object
            If methodName <> "SetDefaultPrinter" Then Throw New NotSupportedException(methodName)
            CupsDefault.MakeDefault(printerName)
            ' This stub always returns 0, unlike WMI, which returns the method's own result.
            Return 0
        End Function
    End Class
End Namespace
