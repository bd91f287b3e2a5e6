Imports System.Globalization
Imports System.IO
Imports Mono.Data.Sqlite

''' <summary>
''' Program-wide values and the helpers that MainCR, SelectPrinter and zReceiptSetup share. The
''' settings live in an SQLite database at POSPath, opened through pubConnectionWithFolder; a new
''' one is made from Settings.sql beside the program.
''' </summary>
Module Globals
    Public sys(255) As Byte
    Public pubRcptWords(15) As String
    Public wpinvoice(3) As String
    Public pubMonitorWords(1) As String
    Public pubTax1Long As String
    Public pubAlternateFontSize As Decimal
    Public pubdecimals As Integer
    Public pubCurrency, pubDecimalDivider, pubNonCurrencyDecimalDivider, pubCulturalInfo As String
    Public pubReceiptPrinter, pubReportPrinter As String
    ''' <summary>SelectPrinter's role: 0 receipt printer, 1 report printer.</summary>
    Public PassBackFromFormByte As Byte
    Public pubOKtoWritetoDB As Byte
    Public LocalPath, POSPath As String
    Public pubConnectionUpToRE, pubConnectionWithFolder, pubStandardNetPath As String

    ''' <summary>LocalPath is the program's own folder; the settings database lies in it.</summary>
    Public Sub getLocalPath()
        LocalPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar)
        POSPath = Path.Combine(LocalPath, "IxbeRen.db")
    End Sub

    Private Function OpenSettings() As SqliteConnection
        Dim isNew As Boolean = Not File.Exists(POSPath)
        Dim cn As New SqliteConnection(pubConnectionWithFolder)
        cn.Open()
        If isNew Then
            Using cmd As New SqliteCommand(File.ReadAllText(Path.Combine(LocalPath, "Settings.sql")), cn)
                cmd.ExecuteNonQuery()
            End Using
        End If
        Return cn
    End Function

    ''' <summary>Reads every stored byte setting into sys(); the section number is the caller's.</summary>
    Public Sub GetAllSYSVariables(ByVal section As Integer)
        Using cn As SqliteConnection = OpenSettings(), cmd As New SqliteCommand("SELECT num, val FROM sys", cn), rd As SqliteDataReader = cmd.ExecuteReader()
            While rd.Read()
                sys(rd.GetInt32(0)) = CByte(rd.GetInt32(1))
            End While
        End Using
    End Sub

    ''' <summary>
    ''' Reads the stored text settings; the custom receipt words only when sys(111) = 1.
    ''' </summary>
    Public Sub GetAllAlphaVariables(ByVal section As Integer)
        Using cn As SqliteConnection = OpenSettings(), cmd As New SqliteCommand("SELECT name, idx, val FROM alpha", cn), rd As SqliteDataReader = cmd.ExecuteReader()
            While rd.Read()
                Dim idx As Integer = rd.GetInt32(1), val As String = rd.GetString(2)
                Select Case rd.GetString(0)
                    Case "FontSize"
                        pubAlternateFontSize = Decimal.Parse(val, CultureInfo.InvariantCulture)
                    Case "wpinvoice"
                        wpinvoice(idx) = val
                    Case "Tax1Long"
                        pubTax1Long = val
                    Case "MonitorWords"
                        pubMonitorWords(idx) = val
                    Case "RcptWords"
                        If sys(111) = 1 Then pubRcptWords(idx) = val
                End Select
            End While
        End Using
    End Sub

    ''' <summary>
    ''' Stores one section of the setup: 2 the byte settings, 5 the font size and header lines,
    ''' 10 the custom receipt words.
    ''' </summary>
    Public Sub PutCRVariables(ByVal section As Integer)
        Using cn As SqliteConnection = OpenSettings()
            Select Case section
                Case 2
                    For Each num As Integer In {5, 105, 111, 116, 128, 129, 130}
                        Using cmd As New SqliteCommand("INSERT OR REPLACE INTO sys (num, val) VALUES (@num, @val)", cn)
                            cmd.Parameters.AddWithValue("@num", num)
                            cmd.Parameters.AddWithValue("@val", sys(num))
                            cmd.ExecuteNonQuery()
                        End Using
                    Next
                Case 5
                    PutAlpha(cn, "FontSize", 0, pubAlternateFontSize.ToString(CultureInfo.InvariantCulture))
                    For i As Integer = 0 To 3
                        PutAlpha(cn, "wpinvoice", i, wpinvoice(i))
                    Next
                Case 10
                    For i As Integer = 0 To 15
                        PutAlpha(cn, "RcptWords", i, pubRcptWords(i))
                    Next
            End Select
        End Using
    End Sub

    Private Sub PutAlpha(ByVal cn As SqliteConnection, ByVal name As String, ByVal idx As Integer, ByVal val As String)
        Using cmd As New SqliteCommand("INSERT OR REPLACE INTO alpha (name, idx, val) VALUES (@name, @idx, @val)", cn)
            cmd.Parameters.AddWithValue("@name", name)
            cmd.Parameters.AddWithValue("@idx", idx)
            cmd.Parameters.AddWithValue("@val", val)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The default English receipt words; entries 7 and 10 end in one space.</summary>
    Public Sub ReceiptWords()
        pubRcptWords = {"DATE:", "TIME:", "SUBTOTAL", "TOTAL", "Quantity:", "TOTAL TENDERED", "CHANGE", "Tax No.: ",
                        "******** SALES RETURN ********", "Item Count:", "Reduced From List Price of: ", "CASH", "CHECK",
                        "CREDIT CARD", "ON ACCOUNT", "DEBIT"}
    End Sub

    ''' <summary>Sets what PrintBT reads that follows from the settings, and fills empty words.</summary>
    Public Sub GetSetDefaultEntryContants()
        pubdecimals = If(sys(140) = 3, 3, 2)
        If pubTax1Long = "" Then pubTax1Long = "Tax"
        If pubMonitorWords(1) = "" Then pubMonitorWords(1) = "Qty"
    End Sub

    Public Function bitCheck(ByVal index As Integer, ByVal bit As Byte) As Boolean
        Return (sys(index) And bit) <> 0
    End Function

    Public Function bitOn(ByVal index As Integer, ByVal bit As Byte) As Byte
        Return sys(index) Or bit
    End Function

    Public Function bitOff(ByVal index As Integer, ByVal bit As Byte) As Byte
        Return sys(index) And Not bit
    End Function

    ''' <summary>The TAB column that centres text on a line of width characters.</summary>
    Public Function Midway(ByVal text As String, ByVal width As Integer) As Integer
        Return Math.Max(1, (width - Len(text)) \ 2 + 1)
    End Function

    ''' <summary>The format of a fractional quantity in PrintBT's nine-character column.</summary>
    Public Function QuantityFix() As String
        Return "####0.000"
    End Function
End Module
