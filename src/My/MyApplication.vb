Namespace My
    ''' <summary>
    ''' Sets MainCR as the main form; the program ends when MainCR closes.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.IxbeRen.MainCR
        End Sub
    End Class
End Namespace
