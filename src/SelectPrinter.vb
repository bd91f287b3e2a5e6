Imports System.Drawing.Printing
Imports System.Management

''' <summary>
''' Lets the user choose a printer for either the receipt role or the report role, depending on
''' PassBackFromFormByte (0 is receipt, 1 is report). On load it lists every installed printer and
''' preselects the printer already stored for that role, or the current Windows default if none is
''' stored. OK, or Enter, makes the selection the Windows default through WMI and then stores it in
''' pubReceiptPrinter or pubReportPrinter. The receipt role also sets the default a second way
''' through SetDefaultSystemPrinter. The form closes after OK whether or not an error occurred.
''' </summary>
Public Class SelectPrinter

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyPreview is set on the form, so Enter and Escape reach this handler even while the list
    ''' box has focus.
    ''' </summary>
    Private Sub SelectPrinter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyData

            Case Keys.Enter
                Call Button1_Click(sender, New EventArgs)
                e.Handled = True

                Exit Select

            Case Keys.Escape
                Call Button2_Click(sender, New EventArgs)
                e.Handled = True
                Exit Select

        End Select


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim setDefPrint As New PrintDialog

        Try

            Cursor.Current = Cursors.WaitCursor

            setDefPrint.PrinterSettings.PrinterName = Me.ListBox1.SelectedItem
            Application.DoEvents()


            ' This runs in both roles, so choosing a report printer also changes the Windows
            ' default. A False result only shows a message, and the role value is still stored
            ' below.
            Dim bolSuccess As Boolean = SetDefaultSystemPrinter2(Me.ListBox1.SelectedItem)
            If bolSuccess = False Then MessageBox.Show("Printer selection not available.", "Printer Unavailable", MessageBoxButtons.OK)

            Application.DoEvents()

            ' Only the receipt role repeats the default change through WScript.Network, which
            ' restores the previous default if the new name is not valid.
            If PassBackFromFormByte = 0 Then
                pubReceiptPrinter = CStr(Me.ListBox1.SelectedItem)
                SetDefaultSystemPrinter(Me.ListBox1.SelectedItem)
            Else
                pubReportPrinter = CStr(Me.ListBox1.SelectedItem)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Ralvatra Express Error Message")
        Finally
            Cursor.Current = Cursors.Default
            ' The close sits in Finally, so the dialog also closes after an exception or an
            ' unmatched printer name.
            Me.Close()
        End Try

    End Sub


    Private Sub SelectPrinter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        pubOKtoWritetoDB = 1

        If PassBackFromFormByte = 0 Then
            Label1.Text = "Select Receipt Printer--Windows Default Printer:"
        Else
            Label1.Text = "Select Report Printer--Office Printer"
        End If


        Try
            ' A value of 1 for LegacyDefaultPrinterMode stops Windows from managing the default
            ' printer itself, so the default set here stays in place. Any registry failure is
            ' ignored and loading continues.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Microsoft\Windows NT\CurrentVersion\Windows", "LegacyDefaultPrinterMode", 1, Microsoft.Win32.RegistryValueKind.DWord)
        Catch ex As Exception

        End Try

        Try

            Dim printerName As String
            For Each printerName In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                ListBox1.Items.Add(printerName)
            Next

            ' When the role has no stored printer, a new PrintDocument supplies the current
            ' default printer's name as the preselection.
            If PassBackFromFormByte = 0 And pubReceiptPrinter = "" Then
                Dim printDoc As New PrintDocument()
                ListBox1.SelectedItem = printDoc.DefaultPageSettings.PrinterSettings.PrinterName
            Else
                If PassBackFromFormByte = 0 Then ListBox1.SelectedItem = pubReceiptPrinter
            End If

            If PassBackFromFormByte = 1 And pubReportPrinter = "" Then
                Dim printDoc As New PrintDocument()
                ListBox1.SelectedItem = printDoc.DefaultPageSettings.PrinterSettings.PrinterName
            Else
                If PassBackFromFormByte = 1 Then ListBox1.SelectedItem = pubReportPrinter
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Ralvatra Express Error Message")
        End Try


    End Sub

    ''' <summary>
    ''' Walks every Win32_Printer and compares names after trimming and upper-casing, so "hp laser "
    ''' matches "HP LASER". Only the first match gets SetDefaultPrinter. True means a match was
    ''' found; the result of the WMI call is not checked.
    ''' </summary>
    Private Function SetDefaultSystemPrinter2(ByVal strPrinterName As String) As Boolean
        Dim oPrinters As New ManagementObjectSearcher("Select * from Win32_Printer")
        Dim oPrinter As ManagementObject

        'Get the collection of printers
        Dim oPrinterCollection As ManagementObjectCollection = oPrinters.Get()

        For Each oPrinter In oPrinterCollection
            Dim tmp As Object = Nothing
            If oPrinter("Name").ToString().Trim().ToUpper() = strPrinterName.Trim().ToUpper() Then
                'Set Default Printer
                oPrinter.InvokeMethod("SetDefaultPrinter", tmp)
                Return True
            End If
        Next

        'If control reaches at this point, then the method hasn't succeeded.
        Return False
    End Function

    ''' <summary>
    ''' The early return compares names exactly, including case, against the default read through a
    ''' new PrintDocument. Otherwise the default is set through late-bound WScript.Network.
    ''' </summary>
    Function SetDefaultSystemPrinter(ByVal strPrinterName As String) As Boolean
        Dim doc As New Drawing.Printing.PrintDocument
        Dim strOldPrinter As String = ""
        Dim ni As Object = Nothing

        Try

            'see if we need to do anything
            strOldPrinter = doc.PrinterSettings.PrinterName

            If strOldPrinter = strPrinterName Then
                Return True
            End If

            'set the printer
            ni = CreateObject("WScript.Network")
            ni.SetDefaultPrinter(strPrinterName)

            'check it worked
            doc.PrinterSettings.PrinterName = strPrinterName
            Application.DoEvents()

            ' IsValid is False when the name does not match an installed printer. In that case the
            ' old default is set back and False is returned.
            If doc.PrinterSettings.IsValid Then
                Return True
            Else
                'set it back
                ni.SetDefaultPrinter(strOldPrinter)
                'return false
                Return False
            End If

        Catch ex As Exception
            'we got here so we must have failed getting current printer
            'or setting default printer
            'return false
            'set it back
            If ni IsNot Nothing Then ni.SetDefaultPrinter(strOldPrinter)
            Return False
        Finally
            'either way we return something so let us cleanup and exit
            ni = Nothing
            doc = Nothing
        End Try

    End Function

End Class
