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
    ''' <summary>The program's error boxes, closed as they opened.</summary>
    Friend ReadOnly Boxes As New List(Of String)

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
                                     ExitCode("pkill", "-f BlueToothRP.exe")
                                 End Try
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' Shows MainCR as the program does, on a new settings database, and waits for the timer. From
    ''' then on each error box is closed and kept in Boxes.
    ''' </summary>
    Friend Function StartProgram() As MainCR
        If POSPath IsNot Nothing Then File.Delete(POSPath)
        Array.Clear(sys, 0, sys.Length)
        Boxes.Clear()
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Text = "Ralvatra Express Error Message").ToList()
                                        Boxes.Add(box.Text)
                                        box.Close()
                                    Next
                                End Sub
        closer.Start()
        Dim main As MainCR = IxbeRen.My.MyProject.Forms.MainCR
        main.Show()
        WaitFor(Function() main.Timer1.Enabled OrElse Boxes.Any(), 10)
        Assert.Empty(Boxes)
        Assert.True(main.Timer1.Enabled, "the poll timer did not start")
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
        Using text As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return text.StandardOutput.ReadToEnd()
        End Using
    End Function

    Friend Function ExitCode(ByVal command As String, ByVal args As String) As Integer
        Using tool As Process = Process.Start(New ProcessStartInfo(command, args) With {.UseShellExecute = False})
            tool.WaitForExit()
            Return tool.ExitCode
        End Using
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
