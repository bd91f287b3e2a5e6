Public Class zReceiptSetup
    ''' <summary>
    ''' Holds the font size while the dialog is open. It is loaded from pubAlternateFontSize, and
    ''' TextBox7_LostFocus resets it to 7 when the entry is numeric but below 5 or above 14.
    ''' </summary>
    Private holdalternatefontsize As Decimal
    ''' <summary>
    ''' Slots 0 to 4 keep copies of sys(121) through sys(125) taken at Load. Slot 5 is scratch space
    ''' that RadioButton12_CheckedChanged uses to park sys(111) while it forces custom mode.
    ''' </summary>
    Private holdsys(5) As Byte
    ''' <summary>
    ''' Holds the sixteen wording boxes in pubRcptWords order, so index i of this list matches
    ''' pubRcptWords(i) in CustomText and AssignCustomWords. DisableCustomText walks it by index.
    ''' </summary>
    Private textboxlist(15) As TextBox
    ''' <summary>
    ''' Counts how many times custom wording has been selected. 0 means the custom words have not
    ''' been fetched yet, 1 means the next selection shows the tip, and 2 means nothing more
    ''' happens.
    ''' </summary>
    Private secondTime As Byte = 0

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes without writing any setting. pubRcptWords can still have been changed earlier by
        ' the wording radio button handlers.
        Me.Close()
    End Sub

    Private Sub zReceiptSetup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'SAVE PRINTER TYPE:
        If RadioButton13.Checked = True Then
            sys(116) = 3
        ElseIf RadioButton4.Checked = True Then
            sys(116) = 1
        Else
            sys(116) = 2
        End If

        sys(105) = NumericUpDown1.Value

        'SAVE RECEIPT INFO:
        If IsNumeric(TextBox7.Text) = True Then pubAlternateFontSize = TextBox7.Text Else pubAlternateFontSize = 8.1
        wpinvoice(0) = TextBox1.Text
        wpinvoice(1) = TextBox2.Text
        wpinvoice(2) = TextBox3.Text
        wpinvoice(3) = TextBox4.Text

        ' Byte 128 holds both this scan-list option (bitOn/bitOff with 8) and the logo option
        ' (with 1). Load reads each back with bitCheck using the same pair.
        If CheckedListBox1.GetItemChecked(1) = True Then
            sys(128) = bitOn(128, 8)
        Else
            sys(128) = bitOff(128, 8)
        End If

        'DO NOT PRINT CURRENCY SYMBOL ON PRICES?
        If CheckedListBox1.GetItemChecked(0) = True Then
            sys(5) = 1
        Else
            sys(5) = 0
        End If

        'LOGO OPTIONS:
        If CheckBox1.Checked = True Then
            sys(128) = bitOn(128, 1)
        Else
            sys(128) = bitOff(128, 1)
        End If

        sys(129) = NumericUpDown2.Value
        sys(130) = NumericUpDown3.Value

        ' The logo flag must be written before this test, because bitCheck reads what was just
        ' stored. If the bitmap is missing, the flag is cleared again, so a saved logo setting
        ' always has its file present at save time.
        If bitCheck(128, 1) = True Then
            If System.IO.File.Exists(LocalPath & "\poslogo.bmp") = False Then
                sys(128) = bitOff(128, 1)
                MessageBox.Show("POSLOGO.BMP file does not exist.  Logo = OFF", "Ralvatra Express Plus", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        ' If neither wording button is checked, sys(111) keeps its earlier value and decides the
        ' branch below.
        If RadioButton11.Checked = True Then
            sys(111) = 0
        ElseIf RadioButton12.Checked = True Then
            sys(111) = 1
        End If

        ' Custom mode copies the boxes into pubRcptWords before PutCRVariables(10) runs. Default
        ' mode calls ReceiptWords instead.
        If sys(111) = 1 Then
            AssignCustomWords()
            PutCRVariables(10)
        Else
            ReceiptWords()
        End If

        ' These two calls run on every save, whatever wording mode was chosen, and only after the
        ' wording has been settled.
        PutCRVariables(2)
        PutCRVariables(5)

        Me.Close()
    End Sub


    Private Sub zReceiptSetup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' KeyPreview is set on the form, so these keys reach the form from any focused control.
        ' Enter acts as OK/Save and Escape acts as Cancel.
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                e.Handled = True
                Button1_Click(sender, New System.EventArgs())
            Case ChrW(Keys.Escape)
                e.Handled = True
                Button2_Click(sender, New System.EventArgs())
        End Select


    End Sub


    Private Sub zReceiptSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer


        ' Copies sys(121) through sys(125) into holdsys(0) through holdsys(4) before anything else
        ' on the form touches sys.
        For i = 0 To 4
            holdsys(i) = sys(121 + i)
        Next
        If pubAlternateFontSize = 0 Then pubAlternateFontSize = 8.1

        ' Any stored value other than 1 or 3, such as 0, selects 80mm thermal and rewrites
        ' sys(116) as 2.
        If sys(116) = 3 Then
            RadioButton13.Checked = True
        ElseIf sys(116) = 1 Then
            RadioButton4.Checked = True
        Else
            RadioButton7.Checked = True
            sys(116) = 2
        End If

        If pubAlternateFontSize = 0 Then pubAlternateFontSize = 7
        holdalternatefontsize = pubAlternateFontSize
        TextBox7.Text = holdalternatefontsize.ToString

        TextBox1.Text = wpinvoice(0)
        TextBox2.Text = wpinvoice(1)
        TextBox3.Text = wpinvoice(2)
        TextBox4.Text = wpinvoice(3)

        ' NumericUpDown1 keeps the designer's default range of 0 to 100, so sys(105) must lie
        ' within it for this assignment to succeed. NumericUpDown2 and NumericUpDown3 go up to
        ' 254.
        NumericUpDown1.Value = sys(105)
        If sys(5) = 1 Then
            CheckedListBox1.SetItemChecked(0, True)
        Else
            CheckedListBox1.SetItemChecked(0, False)
        End If

        If bitCheck(128, 8) = True Then
            CheckedListBox1.SetItemChecked(1, True)
        Else
            CheckedListBox1.SetItemChecked(1, False)
        End If

        If bitCheck(128, 1) = True Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If

        'RECEIPT WORDING:
        textboxlist(0) = TextBox13
        textboxlist(1) = TextBox14
        textboxlist(2) = TextBox15
        textboxlist(3) = TextBox16
        textboxlist(4) = TextBox17
        textboxlist(5) = TextBox18
        textboxlist(6) = TextBox19
        textboxlist(7) = TextBox20
        textboxlist(8) = TextBox21
        textboxlist(9) = TextBox22
        textboxlist(10) = TextBox23
        textboxlist(11) = TextBox24
        textboxlist(12) = TextBox25
        textboxlist(13) = TextBox26
        textboxlist(14) = TextBox27
        textboxlist(15) = TextBox28

        ' The list must be filled before this point. Checking a radio button raises its
        ' CheckedChanged handler, which calls DisableCustomText through textboxlist.
        If sys(111) = 0 Then
            RadioButton11.Checked = True
            PlaceDefaultWords()
        ElseIf sys(111) = 1 Then
            RadioButton12.Checked = True
            CustomText()
        End If
        ' Any nonzero sys(111) enables the boxes. A value other than 0 or 1 leaves both radio
        ' buttons unchecked but the boxes editable.
        DisableCustomText(sys(111))

        NumericUpDown2.Value = sys(129)
        NumericUpDown3.Value = sys(130)

    End Sub


    Private Sub TextBox7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.LostFocus
        if IsNumeric (TextBox7.TEXT) Then
         holdalternatefontsize =  Convert.ToDecimal( TextBox7.Text)
             ' Keeps the size between 5 and 14. For example, 15 beeps and becomes 7, while 6.5 is
             ' kept.
             If holdalternatefontsize < 5 Or holdalternatefontsize > 14 Then
                Beep()
                TextBox7.Text = "7"
                holdalternatefontsize = 7
            End If
        End If

    End Sub

    Private Sub CustomText()

        TextBox13.Text = pubRcptWords(0)
        TextBox14.Text = pubRcptWords(1)
        TextBox15.Text = pubRcptWords(2)
        TextBox16.Text = pubRcptWords(3)
        TextBox17.Text = pubRcptWords(4)
        TextBox18.Text = pubRcptWords(5)
        TextBox19.Text = pubRcptWords(6)
        TextBox20.Text = pubRcptWords(7)
        TextBox21.Text = pubRcptWords(8)
        TextBox22.Text = pubRcptWords(9)
        TextBox23.Text = pubRcptWords(10)
        TextBox24.Text = pubRcptWords(11)
        TextBox25.Text = pubRcptWords(12)
        TextBox26.Text = pubRcptWords(13)
        TextBox27.Text = pubRcptWords(14)
        TextBox28.Text = pubRcptWords(15)


    End Sub
    Private Sub DisableCustomText(ByVal which As Byte)
        Dim i As Integer

        ' Indexes 0 to 15 match the sixteen entries filled into textboxlist at Load.
        For i = 0 To 15
            If which = 0 Then
                textboxlist(i).Enabled = False
            Else
                textboxlist(i).Enabled = True
            End If
        Next
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        If RadioButton11.Checked = True Then
            ' Once custom words have been shown, saves whatever the boxes hold into pubRcptWords
            ' before overwriting them with defaults. Switching back to custom therefore shows the
            ' last custom words.
            If secondTime > 0 Then AssignCustomWords()
            PlaceDefaultWords()
            DisableCustomText(0)
            Label27.Text = "Default (English) Receipt Wording"
        End If

    End Sub

    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        If RadioButton12.Checked = True Then
            ' The first selection forces sys(111) to 1 just for the GetAllAlphaVariables(1) call,
            ' then restores it from holdsys(5). On Load with sys(111) = 1, this first selection
            ' happens through the handler itself.
            If secondTime = 0 Then
                holdsys(5) = sys(111)
                sys(111) = 1
                GetAllAlphaVariables(1)
                sys(111) = holdsys(5)
                secondTime += 1
            ElseIf secondTime = 1 Then
                MessageBox.Show("You can turn off the Currency Symbol at SETUP, SYSTEM OPTIONS, PRICING tab.", "TIP", MessageBoxButtons.OK, MessageBoxIcon.Information)
                secondTime = 2
            End If

            ' Runs on every selection, whatever the counter shows, so the boxes always show
            ' pubRcptWords as it stands.
            CustomText()
            DisableCustomText(1)
            Label27.Text = "Custom Receipt Wording"
        End If
    End Sub
    Private Sub PlaceDefaultWords()
        TextBox13.Text = "DATE:"
        TextBox14.Text = "TIME:"
        TextBox15.Text = "SUBTOTAL"
        TextBox16.Text = "TOTAL"
        TextBox17.Text = "Quantity:"
        TextBox18.Text = "TOTAL TENDERED"
        TextBox19.Text = "CHANGE"
        TextBox20.Text = "Tax No.: "
        ' These defaults can be longer than the custom limits, for example the 30-character return
        ' banner. They are only cut when a box loses focus while custom wording is selected.
        TextBox21.Text = "******** SALES RETURN ********"
        TextBox22.Text = "Item Count:"
        TextBox23.Text = "Reduced From List Price of:"
        TextBox24.Text = "CASH"
        TextBox25.Text = "CHECK"
        TextBox26.Text = "CREDIT CARD"
        TextBox27.Text = "ON ACCOUNT"
        TextBox28.Text = "DEBIT"
    End Sub

    Private Sub TextBox13_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.LostFocus
        ' The truncation limits apply only in custom mode. Most boxes allow 20 characters;
        ' TextBox19 allows 29, TextBox20 allows 8 and TextBox23 allows 24.
        If Len(TextBox13.Text) > 20 And RadioButton12.Checked = True Then TextBox13.Text = Microsoft.VisualBasic.Left(TextBox13.Text, 20)
    End Sub
    Private Sub TextBox14_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.LostFocus
        If Len(TextBox14.Text) > 20 And RadioButton12.Checked = True Then TextBox14.Text = Microsoft.VisualBasic.Left(TextBox14.Text, 20)
    End Sub
    Private Sub TextBox15_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox15.LostFocus
        If Len(TextBox15.Text) > 20 And RadioButton12.Checked = True Then TextBox15.Text = Microsoft.VisualBasic.Left(TextBox15.Text, 20)
    End Sub
    Private Sub TextBox16_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox16.LostFocus
        If Len(TextBox16.Text) > 20 And RadioButton12.Checked = True Then TextBox16.Text = Microsoft.VisualBasic.Left(TextBox16.Text, 20)
    End Sub
    Private Sub TextBox17_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox17.LostFocus
        If Len(TextBox17.Text) > 20 And RadioButton12.Checked = True Then TextBox17.Text = Microsoft.VisualBasic.Left(TextBox17.Text, 20)
    End Sub
    Private Sub TextBox18_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18.LostFocus
        If Len(TextBox18.Text) > 20 And RadioButton12.Checked = True Then TextBox18.Text = Microsoft.VisualBasic.Left(TextBox18.Text, 20)
    End Sub
    Private Sub TextBox19_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox19.LostFocus
        If Len(TextBox19.Text) > 29 And RadioButton12.Checked = True Then TextBox19.Text = Microsoft.VisualBasic.Left(TextBox19.Text, 29)
    End Sub
    Private Sub TextBox20_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20.LostFocus
        ' For example, a custom "Tax No.: " has 9 characters and is cut to "Tax No.:".
        ' AssignCustomWords later adds the trailing space back.
        If Len(TextBox20.Text) > 8 And RadioButton12.Checked = True Then TextBox20.Text = Microsoft.VisualBasic.Left(TextBox20.Text, 8)
    End Sub
    Private Sub TextBox21_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox21.LostFocus
        If Len(TextBox21.Text) > 20 And RadioButton12.Checked = True Then TextBox21.Text = Microsoft.VisualBasic.Left(TextBox21.Text, 20)
    End Sub
    Private Sub TextBox22_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22.LostFocus
        If Len(TextBox22.Text) > 20 And RadioButton12.Checked = True Then TextBox22.Text = Microsoft.VisualBasic.Left(TextBox22.Text, 20)
    End Sub
    Private Sub TextBox23_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23.LostFocus
        ' The default "Reduced From List Price of:" has 27 characters and becomes "Reduced From
        ' List Price " here. It is then trimmed and given one space when saved.
        If Len(TextBox23.Text) > 24 And RadioButton12.Checked = True Then TextBox23.Text = Microsoft.VisualBasic.Left(TextBox23.Text, 24)
    End Sub
    Private Sub TextBox24_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox24.LostFocus
        If Len(TextBox24.Text) > 20 And Me.RadioButton12.Checked = True Then TextBox24.Text = Microsoft.VisualBasic.Left(TextBox24.Text, 20)
    End Sub
    Private Sub TextBox25_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox25.LostFocus
        If Len(TextBox25.Text) > 20 And RadioButton12.Checked = True Then TextBox25.Text = Microsoft.VisualBasic.Left(TextBox25.Text, 20)
    End Sub
    Private Sub TextBox26_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox26.LostFocus
        If Len(TextBox26.Text) > 20 And RadioButton12.Checked = True Then TextBox26.Text = Microsoft.VisualBasic.Left(TextBox26.Text, 20)
    End Sub
    Private Sub TextBox27_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox27.LostFocus
        If Len(TextBox27.Text) > 20 And RadioButton12.Checked = True Then TextBox27.Text = Microsoft.VisualBasic.Left(TextBox27.Text, 20)
    End Sub
    Private Sub TextBox28_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox28.LostFocus
        If Len(TextBox28.Text) > 20 And RadioButton12.Checked = True Then TextBox28.Text = Microsoft.VisualBasic.Left(TextBox28.Text, 20)
    End Sub

    Private Sub AssignCustomWords()
        ' Each entry is trimmed, so leading and trailing spaces typed by the user are dropped, and
        ' a blank box stores an empty string.
        pubRcptWords(0) = Trim(TextBox13.Text)
        pubRcptWords(1) = Trim(TextBox14.Text)
        pubRcptWords(2) = Trim(TextBox15.Text)
        pubRcptWords(3) = Trim(TextBox16.Text)
        pubRcptWords(4) = Trim(TextBox17.Text)
        pubRcptWords(5) = Trim(TextBox18.Text)
        pubRcptWords(6) = Trim(TextBox19.Text)
        pubRcptWords(7) = Trim(TextBox20.Text)
        pubRcptWords(8) = Trim(TextBox21.Text)
        pubRcptWords(9) = Trim(TextBox22.Text)
        pubRcptWords(10) = Trim(TextBox23.Text)
        pubRcptWords(11) = Trim(TextBox24.Text)
        pubRcptWords(12) = Trim(TextBox25.Text)
        pubRcptWords(13) = Trim(TextBox26.Text)
        pubRcptWords(14) = Trim(TextBox27.Text)
        pubRcptWords(15) = Trim(TextBox28.Text)
        ' Entries 7 (tax number) and 10 (discount) always end with exactly one space after
        ' trimming, for example "Tax No.:" becomes "Tax No.: ".
        pubRcptWords(7) &= " "
        pubRcptWords(10) &= " "

    End Sub

    Private Sub TextBox32_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
