' Stand-in for the parts of Microsoft.VisualBasic.Compatibility.VB6 that MainCR.PrintBT calls: the
' library is not in Mono, and Mono's own Format gets VB6's medium date and time and ">" wrong.
Namespace Microsoft.VisualBasic.Compatibility.VB6
    ''' <summary>A string whose Value is always Length characters, padded with spaces or cut.</summary>
    Public Class FixedLengthString
        Private ReadOnly length As Integer
        Private text As String

        Public Sub New(ByVal length As Integer)
            Me.length = length
            Value = ""
        End Sub

        Public Property Value As String
            Get
                Return text
            End Get
            Set(ByVal newValue As String)
                text = Strings.Left(newValue & Space(length), length)
            End Set
        End Property
    End Class

    Public Module Support
        ''' <summary>
        ''' VB6's named formats "long date", "medium date" (dd-MMM-yy) and "medium time" (hh:mm AM/PM),
        ''' ">" for upper case; any other pattern goes to Microsoft.VisualBasic's Format.
        ''' </summary>
        Public Function Format(ByVal expression As Object, Optional ByVal style As String = "") As String
            Select Case LCase(style)
                Case "long date"
                    Return CDate(expression).ToLongDateString()
                Case "medium date"
                    Return CDate(expression).ToString("dd-MMM-yy")
                Case "medium time"
                    Return CDate(expression).ToString("hh:mm tt")
                Case ">"
                    Return UCase(CStr(expression))
            End Select
            Return Strings.Format(expression, style)
        End Function
    End Module
End Namespace
