Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms for the tests: each test on its own STA thread, so My.Forms gives it
''' fresh forms, with a fresh settings database and the BlueToothRP stand-in stopped afterwards.
''' </summary>
Friend Module Program
    Friend Const ReceiptJob As String = "c:\RalvatraRemotePrint\TrnsFiles\printa.txt"
    Friend Const ListJob As String = "c:\RalvatraRemotePrint\TrnsFiles\printb.txt"
    Friend ReadOnly PdfFolder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")

    Friend Sub OnUiThread(ByVal test As Action)
        Dim failure As Exception = Nothing
        Dim ui As New Thread(Sub()
                                 Try
                                     test()
                                 Catch ex As Exception
                                     failure = ex
                                 Finally
                                     For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         f.Dispose()
                                     Next
                                     Shell("pkill -f BlueToothRP.exe", AppWinStyle.Hide, True)
                                 End Try
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Shows MainCR as the program does, on a new settings database, and waits for the timer.</summary>
    Friend Function StartProgram() As MainCR
        If POSPath IsNot Nothing Then File.Delete(POSPath)
        Array.Clear(sys, 0, sys.Length)
        Dim main As MainCR = IxbeRen.My.MyProject.Forms.MainCR
        main.Show()
        Assert.True(WaitFor(Function() main.Timer1.Enabled, 10), "the poll timer did not start")
        Return main
    End Function

    Friend Function WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Integer) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > deadline Then Return False
            Application.DoEvents()
            Thread.Sleep(50)
        Loop
        Return True
    End Function

    ''' <summary>Drops a job file as the receiver would, waits until MainCR has taken it.</summary>
    Friend Sub DropJob(ByVal jobFile As String, ByVal ParamArray records() As String)
        File.WriteAllText(jobFile, String.Join(vbCrLf, records) & vbCrLf)
        Assert.True(WaitFor(Function() Not File.Exists(jobFile), 60), "the job was not taken")
    End Sub

    ''' <summary>The text of the first PDF that the PDF printers write after since, or Nothing.</summary>
    Friend Function PrintedSince(ByVal since As Date, ByVal seconds As Integer) As String
        Dim pdf As FileInfo = Nothing
        WaitFor(Function()
                    Directory.CreateDirectory(PdfFolder)
                    pdf = New DirectoryInfo(PdfFolder).GetFiles("*.pdf").Where(Function(f) f.LastWriteTime > since AndAlso f.Length > 0).FirstOrDefault()
                    Return pdf IsNot Nothing
                End Function, seconds)
        If pdf Is Nothing Then Return Nothing
        Thread.Sleep(500)
        Dim text As New Process With {.StartInfo = New ProcessStartInfo("pdftotext", "-layout """ & pdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}}
        text.Start()
        Return text.StandardOutput.ReadToEnd()
    End Function

    ''' <summary>Closes each message box with the given caption as it opens, on the UI thread.</summary>
    Friend Function CloseBoxes(ByVal caption As String, ByVal seen As List(Of String)) As System.Windows.Forms.Timer
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Text = caption).ToList()
                                        seen.Add(box.Text)
                                        box.Close()
                                    Next
                                End Sub
        closer.Start()
        Return closer
    End Function

    ''' <summary>Runs act on the dialog that opens next, once it is shown, on the UI thread.</summary>
    Friend Sub WhenOpen(Of T As Form)(ByVal act As Action(Of T))
        Dim waiter As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler waiter.Tick, Sub()
                                    Dim dlg As T = Application.OpenForms.OfType(Of T).FirstOrDefault()
                                    If dlg Is Nothing OrElse Not dlg.Visible Then Exit Sub
                                    waiter.Stop()
                                    act(dlg)
                                End Sub
        waiter.Start()
    End Sub

    ''' <summary>A key pressed while a dialog has focus, as the dialog's KeyPreview sees it.</summary>
    Friend Sub PressKey(ByVal dlg As Form, ByVal key As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, {New KeyEventArgs(key)})
    End Sub
End Module
