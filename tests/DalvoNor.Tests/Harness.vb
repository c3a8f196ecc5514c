' Windows Forms wants one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: Form1 created and shown as the program does, so Form1_Load runs, with
''' My.Settings reset first unless a test starts it again.
''' </summary>
Module Harness

    ''' <summary>
    ''' With pastGate, the test's own call checks ValratoOK and stops Timer2, so the expired trial
    ''' does not stop copying and printing.
    ''' </summary>
    Function Open(Optional pastGate As Boolean = True, Optional again As Boolean = False) As Form1
        If Not again Then DalvoNor.My.Settings.Reset()
        Dim form As New Form1
        form.Show()
        If pastGate Then
            form.Timer2.Stop()
            form.ValratoOK.Checked = True
        End If
        Return form
    End Function

    ''' <summary>Pumps the form's messages until done holds or the time is up.</summary>
    Function WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 30) As Boolean
        Dim limit = Date.Now.AddSeconds(seconds)
        While Not done() AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return done()
    End Function

    Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    Sub WritePicture(file As String, width As Integer, height As Integer)
        Using picture As New Bitmap(width, height)
            Using g = Graphics.FromImage(picture)
                g.Clear(Color.Blue)
            End Using
            picture.Save(file, Imaging.ImageFormat.Png)
        End Using
    End Sub

    Function Logged(form As Form1, text As String) As Boolean
        Return form.lstLog.Items.Cast(Of String).Any(Function(line) line.Contains(text))
    End Function

    ''' <summary>
    ''' Runs show, which opens a modal dialog, and presses the OK of each dialog it opens (Mono's
    ''' dialogs are forms), once choose has had the first one.
    ''' </summary>
    Sub Accept(show As Action, Optional choose As Action(Of Form) = Nothing)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.AcceptButton IsNot Nothing)
                If dialog Is Nothing Then Return
                choose?.Invoke(dialog)
                choose = Nothing
                dialog.AcceptButton.PerformClick()
            End Sub
        timer.Start()
        show()
        timer.Dispose()
    End Sub

End Module
