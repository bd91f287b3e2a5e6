' Opens SelectPrinter, zReceiptSetup and About through MainCR's menu items, each test on its own
' UI thread started by StartProgram. Each WhenOpen is armed before its menu click, so its timer
' acts on the dialog once the dialog shows. The assertions right after a click expect the dialog's
' work to be done by then. The setup test clears the globals and calls StartUp again, so the
' values it checks must come back from the settings database.
Imports System.Drawing.Printing

Public Class DialogTests
    <Fact>
    Public Sub SelectPrinterOkSetsDefaultAndEscapeStoresNothing()
        OnUiThread(Sub()
                       Dim main As MainCR = StartProgram()
                       Dim before As String = New PrintDocument().PrinterSettings.PrinterName
                       ' This needs at least two installed printers, since First throws otherwise.
                       ' Picking one that is not the current default makes any change of default
                       ' visible.
                       Dim other As String = PrinterSettings.InstalledPrinters.Cast(Of String).First(Function(p) p <> before)
                       WhenOpen(Of SelectPrinter)(Sub(dlg)
                                                      dlg.ListBox1.SelectedItem = other
                                                      dlg.Button1.PerformClick()
                                                  End Sub)
                       main.SelectPrinterToolStripMenuItem.PerformClick()
                       ' OK stores the choice as receipt printer and also makes it the default
                       ' printer, which a fresh PrintDocument reads back.
                       Assert.Equal(other, pubReceiptPrinter)
                       Assert.Equal(other, New PrintDocument().PrinterSettings.PrinterName)

                       WhenOpen(Of SelectPrinter)(Sub(dlg)
                                                      dlg.ListBox1.SelectedItem = before
                                                      ' Escape, with another printer selected, must leave
                                                      ' both the stored printer and the default unchanged.
                                                      PressKey(dlg, Keys.Escape)
                                                  End Sub)
                       main.SelectPrinterToolStripMenuItem.PerformClick()
                       Assert.Equal(other, pubReceiptPrinter)
                       Assert.Equal(other, New PrintDocument().PrinterSettings.PrinterName)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SetupSavesWhatStartUpReadsBackAndReceiptsUse()
        OnUiThread(Sub()
                       Dim main As MainCR = StartProgram()
                       ' After Button2, word 3 is still the default TOTAL.
                       WhenOpen(Of zReceiptSetup)(Sub(dlg) dlg.Button2.PerformClick())
                       main.SetupPrinterToolStripMenuItem.PerformClick()
                       Assert.Equal("TOTAL", pubRcptWords(3))

                       ' This is set to 9 before the dialog opens. StartUp later reads back 8, so
                       ' saving the setup rewrites sys(128).
                       sys(128) = 9
                       WhenOpen(Of zReceiptSetup)(Sub(dlg)
                                                      dlg.RadioButton13.Checked = True
                                                      dlg.TextBox1.Text = "Corner Shop"
                                                      dlg.RadioButton12.Checked = True
                                                      dlg.TextBox16.Text = "AMOUNT DUE"
                                                      dlg.CheckBox1.Checked = False
                                                      dlg.TextBox7.Text = "9.5"
                                                      dlg.Button1.PerformClick()
                                                  End Sub)
                       main.SetupPrinterToolStripMenuItem.PerformClick()

                       ' Clearing sys and the arrays first lets each assertion below pass only on
                       ' reloaded values.
                       Array.Clear(sys, 0, sys.Length)
                       wpinvoice = New String(3) {}
                       pubRcptWords = New String(15) {}
                       main.StartUp()
                       Assert.Equal(3, sys(116))
                       Assert.Equal(1, sys(111))
                       Assert.Equal(8, sys(128))
                       Assert.Equal(9.5D, pubAlternateFontSize)
                       Assert.Equal("Corner Shop", wpinvoice(0))
                       Assert.Equal("AMOUNT DUE", pubRcptWords(3))
                       ' Word 7 was not edited, and it must keep its trailing space after the
                       ' reload.
                       Assert.Equal("Tax No.: ", pubRcptWords(7))

                       Dim since As Date = Date.Now
                       ' This is a one-item receipt totalling 2.00. The printout must begin with
                       ' the indented header and use the edited total word.
                       DropJob(ReceiptJob, "A100,Widget,1,2.00,", "T,Totals,2.00,0,9")
                       Dim text As String = PrintedSince(since, 60)
                       Assert.Matches("^\s+Corner Shop", text)
                       Assert.Matches("AMOUNT DUE +\S*2\.00", text)

                       WhenOpen(Of zReceiptSetup)(Sub(dlg)
                                                      dlg.TextBox7.Text = "big"
                                                      dlg.Button1.PerformClick()
                                                  End Sub)
                       main.SetupPrinterToolStripMenuItem.PerformClick()
                       ' Zeroing the global first means the 8.1 below can only come from the
                       ' reload after the unreadable font size "big" was saved.
                       pubAlternateFontSize = 0
                       main.StartUp()
                       Assert.Equal(8.1D, pubAlternateFontSize)
                   End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndClosesOnOk()
        OnUiThread(Sub()
                       Dim main As MainCR = StartProgram()
                       Dim title As String = Nothing
                       WhenOpen(Of About)(Sub(dlg)
                                              title = dlg.Label1.Text
                                              dlg.Button1.PerformClick()
                                          End Sub)
                       main.AboutToolStripMenuItem.PerformClick()
                       ' The label shows the assembly title, and OK leaves no About form open.
                       Assert.Equal(IxbeRen.My.MyProject.Application.Info.Title, title)
                       Assert.False(Application.OpenForms.OfType(Of About).Any())
                   End Sub)
    End Sub
End Class
