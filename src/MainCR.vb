Imports System.IO
Imports System.Globalization
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' Polls a fixed drop folder every 500 ms for a receipt job (printa.txt) or a picking-list job
''' (printb.txt), prints the first one it finds and then deletes it. On first show, StartUp loads
''' culture values, settings and receipt words, and only then does startTimerandBT launch the helper
''' process and start the timer, so the values PrintBT reads are ready before any job arrives.
''' PrintBT reads the job's comma-separated records into parallel arrays and treats the last record
''' as a totals trailer. It then writes either a priced receipt or a barcode list through a
''' VB6-compatible Printer object on the receipt printer. Code11CheckDigit supplies the check
''' character for longer list barcodes, and the menu handlers open the setup, printer and about
''' dialogs.
''' </summary>
Public Class MainCR

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub ReceiptAndPrinterSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Starts the helper executable from LocalPath only when no process of that name is running, so
    ''' calling this again never launches a second copy, then enables the poll timer; if starting
    ''' the helper throws, the message is shown and the timer stays off.
    ''' </summary>
    Public Sub startTimerandBT()
        Try
            Dim localProcess As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcessesByName("BlueToothRP")
            If localProcess.Count = 0 Then System.Diagnostics.Process.Start(LocalPath & "\BlueToothRP.exe")

            Timer1.Enabled = True
            Timer1.Start()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Ralvatra Express Error Message")
        End Try
    End Sub
    ''' <summary>
    ''' Handles at most one job per tick; printa.txt is checked first, so a waiting receipt always
    ''' prints before a waiting list, and Task stays 2 only when neither file exists.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim Task As Byte = 2

        If File.Exists("c:\RalvatraRemotePrint\TrnsFiles\printa.txt") Then
            Task = 0
        ElseIf File.Exists("c:\RalvatraRemotePrint\TrnsFiles\printb.txt") Then
            Task = 1
        Else
            Exit Sub
        End If

        Try
            If Task < 2 Then
                ' Stopping the timer first keeps the DoEvents calls during printing from letting
                ' another tick start the same job again.
                Timer1.Stop()
                Timer1.Enabled = False

                PrintBT(Task)
                ' The job file is deleted once PrintBT returns, including when PrintBT has shown a
                ' read error and returned early, so an unreadable job is not retried.
                If Task = 0 Then
                    File.Delete("c:\RalvatraRemotePrint\TrnsFiles\printa.txt")
                Else
                    File.Delete("c:\RalvatraRemotePrint\TrnsFiles\printb.txt")
                End If

                Application.DoEvents()
                Timer1.Enabled = True
                Timer1.Start()

            End If
        Catch
            ' If printing or deleting throws, the timer restarts with the file still present, so
            ' the same job is tried again on the next tick.
            Timer1.Enabled = True
            Timer1.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the job file twice: once to count lines for sizing the arrays, then to parse records
    ''' of five comma-separated fields (code, description, quantity, price, name); records whose
    ''' code matches a fixed marker in any case, or whose description is -N/A-, are dropped.
    ''' </summary>
    Public Sub PrintBT(ByVal rcptOrList As Byte) '0=Rcpt;1=List
        Dim printerImage As PowerPacks.Printing.Compatibility.VB6.Printer
        Dim codeText As String, i As Integer, fileNum As Integer, price As Decimal, desc As String, nameText As String, boldShift As Short, fontsizer As Integer
        Dim boldSave As Integer
        Dim imageName As String
        Dim receiptFilePath As String
        Dim blankLine As String = " "
        Dim ReceiptLineCount As Integer
        Dim TotalQuantity As Decimal
        Dim lineWidth As Integer
        Dim tabCol, tabCol2 As Integer
        Dim strLen As Short
        Dim work As String, listStr As String, lineText As String, qtyLabel As String, itemName As String

        Dim qtyFormat As String
        Dim cashFormat As String
        Dim cashFormat2 As String
        Dim qtyFix As String
        Dim item As String
        Dim arrPrint() As String, descArr() As Object, qtyArr() As Decimal, priceArr() As Decimal, nameArr() As String

        Dim qtyField As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(9)
        Dim priceField As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(9)
        Dim amountField As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(9)
        Dim totalField As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(10)
        Dim tot, gst As Decimal
        Dim itemLayout As Integer

        ' Horizontal offset for the logo, four times sys(130).
        Dim logoLeft As Integer = 4 * sys(130)
        fileNum = FreeFile()
        Dim qtyText, priceText As String

        Dim i2X As Integer


        If rcptOrList = 0 Then
            receiptFilePath = "c:\RalvatraRemotePrint\TrnsFiles\printa.txt"
        Else
            receiptFilePath = "c:\RalvatraRemotePrint\TrnsFiles\printb.txt"
        End If

        Try
            ' This pass only counts lines into i; the arrays are then sized i + 2, so the highest
            ' index the second pass can fill always fits.
            FileOpen(fileNum, receiptFilePath, OpenMode.Input)
            work = ""
            i = 0
            Do While Not EOF(fileNum)
                work = LineInput(fileNum)

                work = Trim(work)
                i = i + 1
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message & " (In sub printBT)", "Ralvatra Express Error Message")
            FileClose(fileNum)
            Exit Sub
        Finally
            FileClose(fileNum)
        End Try

        ReDim arrPrint(i + 2), descArr(i + 2), qtyArr(i + 2), priceArr(i + 2), nameArr(i + 2)

        ReceiptLineCount = i

        Try
            ' ReceiptLineCount becomes the next free index, so kept records occupy 1 to
            ' ReceiptLineCount - 1 and index 0 stays empty.
            ReceiptLineCount = 1
            FileOpen(fileNum, receiptFilePath, OpenMode.Input)
            Do While Not EOF(fileNum)
                Input(fileNum, codeText)
                Input(fileNum, desc)
                Input(fileNum, qtyText)
                Input(fileNum, priceText)
                Input(fileNum, nameText)

                If (UCase(codeText) = "RALVATRA" Or desc = "-N/A-") Then
                    ' Each dropped record lowers i, so when every line holds one record, i ends as
                    ' the count of kept records and index i is the last one.
                    i = i - 1
                Else
                    arrPrint(ReceiptLineCount) = codeText
                    descArr(ReceiptLineCount) = desc
                    ' Quantity and price are parsed under the current culture; a field that fails
                    ' to parse goes to the Catch below and the job is abandoned.
                    qtyArr(ReceiptLineCount) = Decimal.Parse(qtyText)
                    priceArr(ReceiptLineCount) = Decimal.Parse(priceText)
                    nameArr(ReceiptLineCount) = Trim(nameText)
                    ReceiptLineCount = ReceiptLineCount + 1
                End If
            Loop

            ' The last kept record is a trailer: its quantity field holds the pre-tax total, its
            ' price field the tax and its name field the number printed after "#". Example: a
            ' marker line, two items and a trailer give i = 4, then 3 after the drop, so items sit
            ' at 1 and 2 and the trailer at 3.
            tot = qtyArr(i)
            gst = priceArr(i)
            item = nameArr(i)

        Catch ex As Exception
            MessageBox.Show(ex.Message & " (In sub printBT)", "Ralvatra Express Error Message")
            FileClose(fileNum)
            FileClose(fileNum)
            Exit Sub
        Finally
            FileClose(fileNum)
        End Try

        ' The receipt printer is made the system default before the Printer object below is
        ' created, so that object prints to it.
        My.Forms.SelectPrinter.SetDefaultSystemPrinter(pubReceiptPrinter)
        Application.DoEvents()

        printerImage = New PowerPacks.Printing.Compatibility.VB6.Printer
        printerImage.FontName = "Courier New"


        ' boldShift becomes 1 whenever sys(116) is not 1, which sets bold and moves every
        ' right-hand column below one place right; itemLayout is 6 only when sys(116) is 3 and
        ' selects the narrow item layout.
        boldShift = 0
        printerImage.FontSize = pubAlternateFontSize
        If sys(116) = 1 Then
            printerImage.FontBold = False
        Else
            boldShift = 1
            printerImage.FontBold = True
        End If
        If sys(116) = 3 Then
            itemLayout = 6
        Else
            itemLayout = 0
        End If

        qtyFix = QuantityFix()

        i2X = 0
        itemName = ""
        blankLine = " "

        ' With sys(5) = 0 the currency symbol is part of the format, and "Rs" or "RS" is replaced
        ' by the rupee sign; sys(140) = 3 gives three decimals. cashFormat has one more digit
        ' place than cashFormat2 and is used for totals, while cashFormat2 is used for item lines.
        If sys(5) = 0 Then
            If pubCurrency = "Rs" Or pubCurrency = "RS" Then
                cashFormat = "₨######0.00"
                cashFormat2 = "₨#####0.00"
            Else
                If sys(140) = 3 Then
                    cashFormat = pubCurrency & "#####0.000"
                    cashFormat2 = pubCurrency & "####0.000"
                Else
                    cashFormat = pubCurrency & "######0.00"
                    cashFormat2 = pubCurrency & "#####0.00"
                End If
            End If
        Else
            If sys(140) = 3 Then
                cashFormat = "#####0.000"
                cashFormat2 = "####0.000"
            Else
                cashFormat = "######0.00"
                cashFormat2 = "#####0.00"
            End If
        End If
        If rcptOrList <> 1 Then

            ' The logo is drawn with ScaleMode 3 at logoLeft from the left edge, followed by
            ' sys(129) blank lines.
            If bitCheck(128, 1) Then
                imageName = LocalPath & "\poslogo.bmp"
                Dim img As New Bitmap(imageName)

                printerImage.ScaleMode = 3
                printerImage.PaintPicture(img, logoLeft, 0)
                img.Dispose()
                For i2X = 1 To sys(129)
                    printerImage.Print(" ")
                Next i2X
            End If

            ' lineWidth is the width passed to Midway when placing each non-empty header line from
            ' wpinvoice 0 to 3.
            If sys(116) = 1 Then
                lineWidth = 42
            ElseIf sys(116) = 3 Then
                lineWidth = 30
            Else
                lineWidth = 40
            End If


            For i2X = 0 To 3
                If wpinvoice(i2X) <> "" Then printerImage.Print(TAB(Midway(wpinvoice(i2X), lineWidth)), wpinvoice(i2X))
            Next i2X

            printerImage.Print(blankLine)

            If sys(116) = 3 Then
                work = "medium date"
            Else
                work = "long date"
            End If

            printerImage.Print("   " & pubRcptWords(0) & " " & VB6.Format(Now, work))
            printerImage.Print("   " & pubRcptWords(1) & " " & VB6.Format(Now, "medium time"))

            printerImage.Print("    #" & item)

            printerImage.Print(blankLine)

            ' Items run from 1 to i - 1, which leaves out the trailer at index i.
            For i2X = 1 To i - 1

                itemName = Trim(nameArr(i2X))

                ' A quantity whose text has no "." prints as a whole number; otherwise QuantityFix
                ' supplies the format.
                If InStr(qtyArr(i2X).ToString(), ".") = 0 Then
                    qtyFormat = "########0"
                Else
                    qtyFormat = qtyFix
                End If

                ' RSet into a FixedLengthString right-aligns each figure in a fixed-width field;
                ' for example, 12.5 under cashFormat2 without a symbol becomes "    12.50" in nine
                ' characters.
                qtyField.Value = RSet(VB6.Format(qtyArr(i2X), qtyFormat), Len(qtyField.Value))

                priceField.Value = RSet(VB6.Format(priceArr(i2X), cashFormat2), Len(priceField.Value))

                ' The line amount is price times quantity, rounded to pubdecimals places away from
                ' zero; for example, 3 × 1.335 = 4.005 becomes 4.01 with two decimals.
                price = priceArr(i2X) * qtyArr(i2X)
                price = Math.Round(price, pubdecimals, MidpointRounding.AwayFromZero)

                amountField.Value = RSet(VB6.Format(price, cashFormat2), Len(amountField.Value))

                Select Case itemLayout

                    ' Layout 0 prints the description on its own line, then " qty  @  price name"
                    ' from column 1 with the amount at column 32 + boldShift.
                    Case 0
                        printerImage.Print(descArr(i2X))

                        lineText = " " & qtyArr(i2X) & "  @  " & VB6.Format(priceArr(i2X), cashFormat2) & " " & itemName
                        printerImage.Print(TAB(1), lineText, TAB(32 + boldShift), amountField.Value)

                    Case 2
                        printerImage.Print(descArr(i2X) & " " & Strings.Left(arrPrint(i2X), 13))

                        printerImage.Print(TAB(1), qtyField.Value, TAB(11), "", TAB(14), "@", TAB(15), priceField.Value, TAB(26), itemName, TAB(32 + boldShift), amountField.Value)

                    Case 3
                        printerImage.Print(TAB(1), descArr(i2X), TAB(28), itemName, TAB(32 + boldShift), amountField.Value)

                    Case 4
                        printerImage.Print(TAB(1), arrPrint(i2X), TAB(28), itemName, TAB(32 + boldShift), amountField.Value)

                    Case 5
                        printerImage.Print(TAB(28), itemName, TAB(32 + boldShift), amountField.Value)

                    ' Layout 6 uses the same pattern with single spaces and puts the amount at
                    ' column 19.
                    Case 6
                        printerImage.Print(descArr(i2X))
                        lineText = " " & qtyArr(i2X) & " @ " & VB6.Format(priceArr(i2X), cashFormat2) & " " & itemName
                        printerImage.Print(TAB(1), lineText, TAB(19), amountField.Value)

                End Select

            Next i2X

            printerImage.Print(blankLine)

            ' tabCol is where amounts start; each label is placed at tabCol minus its length so it
            ' ends just before the amount, e.g. a five-letter label with tabCol 31 starts at
            ' column 26.
            If sys(116) = 3 Then
                tabCol = 18
                tabCol2 = 19
            Else
                tabCol = 31
                tabCol2 = 32
            End If

            ' The subtotal and tax lines appear only when the trailer's tax is non-zero.
            If Not gst = 0 Then
                totalField.Value = RSet(VB6.Format(tot, cashFormat), Len(totalField.Value))
                strLen = Len(pubRcptWords(2))
                printerImage.Print(TAB(tabCol - strLen), pubRcptWords(2), TAB(tabCol + boldShift), totalField.Value)
            End If

            If Not gst = 0 Then
                ' The ">" format upper-cases the tax name, which is placed so that "*" plus the
                ' name ends just before column tabCol.
                pubTax1Long = VB6.Format(pubTax1Long, ">")
                strLen = tabCol - pubTax1Long.Length
                totalField.Value = RSet(VB6.Format(gst, cashFormat), Len(totalField.Value))
                printerImage.Print(TAB(strLen - 1), "*" & pubTax1Long & Strings.Space(boldShift) & totalField.Value)
            End If

            ' The grand total is tot + gst and prints twice, under pubRcptWords(3) at
            ' tabCol + boldShift and under pubRcptWords(5) at tabCol2 + boldShift.
            price = tot + gst
            totalField.Value = RSet(VB6.Format(price, cashFormat), Len(totalField.Value))

            strLen = Len(pubRcptWords(3))
            printerImage.Print(TAB(tabCol - strLen), pubRcptWords(3), TAB(tabCol + boldShift), totalField.Value)

            amountField.Value = RSet(VB6.Format(price, cashFormat), Len(amountField.Value))
            strLen = Len(pubRcptWords(5))
            printerImage.Print(TAB(tabCol - strLen), pubRcptWords(5), TAB(tabCol2 + boldShift), amountField.Value)

            printerImage.Print(blankLine)
            ' Trailing feed is sys(105) - 1 blank lines then a "."; for example, 3 gives two
            ' blanks and a dot, and 0 prints neither.
            For i2X = 1 To sys(105) - 1
                printerImage.Print(" ")
            Next i2X
            If sys(105) > 0 Then printerImage.Print(".")
            printerImage.EndDoc()
            Application.DoEvents()
            ' Receipt jobs end here; the code below runs only for lists.
            Exit Sub
        End If

        'list
        fontsizer = printerImage.FontSize
        ' Font size and bold are saved so they can be restored after each barcode switches fonts.
        boldSave = printerImage.FontBold
        TotalQuantity = 0

        If pubMonitorWords(1) = "Qty" Or pubMonitorWords(1) = "" Then
            qtyLabel = "Quantity: "
        Else
            qtyLabel = pubMonitorWords(1) & ": "
        End If

        If sys(116) = 3 Then
            lineWidth = 30
        Else
            lineWidth = 40
        End If

        If wpinvoice(0) <> "" Then
            printerImage.Print(TAB(Midway(wpinvoice(0), lineWidth)), wpinvoice(0))
            printerImage.Print(blankLine)
        End If

        If sys(116) = 3 Then
            listStr = "medium date"
        Else
            listStr = "long date"
        End If

        printerImage.Print(pubRcptWords(0) & " " & VB6.Format(Now, listStr))
        printerImage.Print(pubRcptWords(1) & " " & VB6.Format(Now, "medium time"))
        printerImage.Print("#" & item)
        printerImage.Print(blankLine)

        ' Each item prints a rule, its code and description, then either "qty @ price" when
        ' bitCheck(128, 8) holds or pubRcptWords(4) with the quantity, and adds its quantity to
        ' TotalQuantity.
        For i2X = 1 To i - 1
            printerImage.Print("--------------------")
            printerImage.Print(arrPrint(i2X))
            printerImage.Print(descArr(i2X))
            If bitCheck(128, 8) Then
                printerImage.Print(qtyArr(i2X) & "  @  " & VB6.Format(priceArr(i2X), cashFormat2))
            Else
                printerImage.Print(pubRcptWords(4) & " " & qtyArr(i2X))
            End If
            TotalQuantity = TotalQuantity + qtyArr(i2X)

            ' Codes over 13 characters get a notice instead of a barcode. Codes under 9
            ' characters, or any code when sys(116) is not 3, print upper-cased between "*" in
            ' api3of9 at size 30. The rest get a check character from Code11CheckDigit and print
            ' between "A" marks in apicode11s at size 18.
            If Len(arrPrint(i2X)) > 13 Then
                printerImage.Print("BarCode too Long to Print")
            Else
                If Len(arrPrint(i2X)) < 9 Or Not sys(116) = 3 Then
                    printerImage.FontName = "api3of9"
                    printerImage.FontBold = False
                    printerImage.FontSize = 30
                    printerImage.Print("*" & UCase(arrPrint(i2X)) & "*")
                Else
                    listStr = Code11CheckDigit(arrPrint(i2X))
                    If listStr = "NotNum" Then
                        printerImage.Print("Illegal Character in BarCode")
                        ' No font has been changed yet on this path, so skipping the restore below
                        ' leaves the text font as it was.
                        Continue For
                    End If
                    printerImage.FontName = "apicode11s"
                    printerImage.FontBold = False
                    printerImage.FontSize = 18
                    printerImage.Print("A" & arrPrint(i2X) & listStr & "A")
                End If
                ' Restoring the saved font keeps the next item's text lines in Courier New at the
                ' original size and weight.
                printerImage.FontName = "Courier New"
                printerImage.FontSize = fontsizer
                printerImage.FontBold = boldSave
            End If
        Next i2X

        printerImage.Print("--------------------")
        printerImage.Print(blankLine)
        ' The closing line shows pubRcptWords(9) with the summed quantity; the feed then follows
        ' the same sys(105) rule as receipts.
        printerImage.Print(pubRcptWords(9) & " " & TotalQuantity)
        printerImage.Print(blankLine)
        For i2X = 1 To sys(105) - 1
            printerImage.Print(blankLine)
        Next i2X
        If sys(105) > 0 Then printerImage.Print(".")
        printerImage.EndDoc()
        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Characters are read left to right with weights counting down from the string length; "-"
    ''' counts as 10, and any other non-digit returns "NotNum" at once. A weight above 10 loses 10,
    ''' so a 13-character code is weighted 3,2,1,10,9,...,1. Example "125": 1×3 + 2×2 + 5×1 = 12,
    ''' and 12 mod 11 = 1, so it returns "1".
    ''' </summary>
    Public Function Code11CheckDigit(ByVal incomeStr As String) As String
        Dim weightPos, checkNum, weight As Integer
        Dim ch As String
        Dim total As Integer = 0
        Dim strLength As Integer = Len(incomeStr)
        weightPos = strLength
        Dim pos, digitVal As Integer

        For pos = 1 To strLength
            ch = Mid(incomeStr, pos, 1)
            If ch = "-" Then
                digitVal = 10
            ElseIf ch = "0" Then
                digitVal = 0
            Else
                If Not IsNumeric(ch) Then Return "NotNum"
                digitVal = CInt(ch)
            End If
            weight = weightPos
            If weight > 10 Then weight = weight - 10
            total = total + digitVal * weight
            weightPos = weightPos - 1
        Next pos

        checkNum = total Mod 11
        If checkNum = 10 Then
            Return "-"
        Else
            Return checkNum.ToString()
        End If
    End Function
    ''' <summary>
    ''' Disposing after ShowDialog makes My.Forms create a fresh instance the next time the dialog
    ''' opens.
    ''' </summary>
    Private Sub SelectPrinterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPrinterToolStripMenuItem.Click
        My.Forms.SelectPrinter.ShowDialog()
        My.Forms.SelectPrinter.Dispose()
    End Sub
    Private Sub MainCR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        getLocalPath()
        pubConnectionUpToRE = "Data Source="
        pubConnectionWithFolder = "Data Source=" & POSPath
        pubStandardNetPath = LocalPath
    End Sub
    ''' <summary>
    ''' Culture values are read before the settings load; en-ZA forces "." as the currency decimal
    ''' divider, and a trailing "." is dropped from the symbol, so "ab." becomes "ab". Any failure
    ''' closes the form, and the message is suppressed when PassBackFromFormByte is 1.
    ''' </summary>
    Public Sub StartUp()
        Try
            pubCulturalInfo = CultureInfo.CurrentCulture.ToString()
            pubDecimalDivider = NumberFormatInfo.CurrentInfo.CurrencyDecimalSeparator
            pubNonCurrencyDecimalDivider = NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
            pubCurrency = NumberFormatInfo.CurrentInfo.CurrencySymbol
            If CultureInfo.CurrentCulture.ToString() = "en-ZA" Then pubDecimalDivider = "."
            If Strings.Right(pubCurrency, 1) = "." Then pubCurrency = Strings.Left(pubCurrency, Len(pubCurrency) - 1)
            GetAllSYSVariables(0)
            GetAllAlphaVariables(0)
            If sys(111) = 0 Then ReceiptWords()
            If CultureInfo.CurrentCulture.ToString() = "kn-IN" Then sys(137) = 1
            GetSetDefaultEntryContants()
            Me.Text = "Ralvatra Express Plus Remote Bluetooth Printer"
            ' If the logo is enabled but poslogo.bmp is missing, sys(128), the value PrintBT tests
            ' before loading the logo, is set to 0.
            If bitCheck(128, 1) Then
                If Not File.Exists(LocalPath & "\poslogo.bmp") Then sys(128) = 0
            End If
        Catch ex As Exception
            If Not PassBackFromFormByte = 1 Then MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   REOne-30 ", "Ralvatra Express Error Message")
            Close()
        End Try
    End Sub
    ''' <summary>
    ''' StartUp must finish before the timer starts, since PrintBT relies on the currency, settings
    ''' and words it loads.
    ''' </summary>
    Private Sub MainCR_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        StartUp()
        Application.DoEvents()
        startTimerandBT()
    End Sub
    Private Sub SetupPrinterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupPrinterToolStripMenuItem.Click
        My.Forms.zReceiptSetup.ShowDialog()
        My.Forms.zReceiptSetup.Dispose()
    End Sub
    ''' <summary>
    ''' End after Close stops the whole application, not only this form.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
        End
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        My.Forms.About.ShowDialog()
        My.Forms.About.Dispose()
    End Sub
End Class
