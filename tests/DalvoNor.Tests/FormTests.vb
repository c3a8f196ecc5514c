Imports System.Reflection

''' <summary>
''' Drives Form1's controls directly and checks what they enable, show and save in My.Settings,
''' reopening the form with again:=True to see what a restart brings back.
''' </summary>
Public Class FormTests

    <Fact>
    Sub CopyDestinationIndicatorShowsWhetherTheFolderExists()
        Using form = Open()
            Dim target = NewFolder()
            form.txtCopyTo.Text = target
            ' Setting the text alone switches the indicators: an existing folder shows the green
            ' one and hides the red.
            Assert.True(form.CopyToGreen.Visible AndAlso Not form.CopyToRed.Visible)
            Assert.Equal(target, DalvoNor.My.Settings.SavedCopyFolder)
            form.txtCopyTo.Text = Path.Combine(target, "missing")
            Assert.True(form.CopyToRed.Visible AndAlso Not form.CopyToGreen.Visible)
            ' A missing folder turns the indicator red but is not saved, so SavedCopyFolder keeps
            ' the last folder that existed.
            Assert.Equal(target, DalvoNor.My.Settings.SavedCopyFolder)
        End Using
    End Sub

    <Fact>
    Sub PrintOptionIsSavedAndCheckedAtTheNextStart()
        Using form = Open()
            form.cbPrint.Checked = True
            form.optFit.PerformClick()
            Assert.Equal("Fit", DalvoNor.My.Settings.SavedPrintOption)
            ' txtBorder is enabled only while Center is chosen, as the clicks below show.
            Assert.False(form.txtBorder.Enabled)
            form.optCenter.PerformClick()
            Assert.Equal("Center", DalvoNor.My.Settings.SavedPrintOption)
            Assert.True(form.txtBorder.Enabled)
            form.txtBorder.Value = 20
            Assert.Equal(20, DalvoNor.My.Settings.SavedBorder)
            form.optFill.PerformClick()
            Assert.Equal("Fill", DalvoNor.My.Settings.SavedPrintOption)
            Assert.False(form.txtBorder.Enabled)
            ' Center is clicked last so that it is the option saved when the form closes.
            form.optCenter.PerformClick()
            form.Close()
        End Using
        ' again:=True skips the settings reset, so the reopened form loads what the first one
        ' saved.
        Using form = Open(again:=True)
            Assert.True(form.optCenter.Checked AndAlso Not form.optFill.Checked AndAlso Not form.optFit.Checked)
            Assert.True(form.txtBorder.Enabled)
            ' NumericUpDown.Value is Decimal, hence 20D.
            Assert.Equal(20D, form.txtBorder.Value)
        End Using
    End Sub

    <Fact>
    Sub DestinationAndMatchingChecksEnableTheirControls()
        Using form = Open()
            form.cbCopy.Checked = True
            form.cbPrint.Checked = True
            ' Checking cbCopy and cbPrint enables each side's own controls and shows its green
            ' indicator.
            Assert.True(form.btnCopyTo.Enabled AndAlso form.chkResize.Enabled AndAlso form.txtResizePx.Enabled AndAlso form.CopyToGreen.Visible)
            Assert.True(form.btnSelectPrinter.Enabled AndAlso form.grpPrintOptions.Enabled AndAlso form.PrinterGreen.Visible)
            form.chkResize.Checked = False
            Assert.False(form.txtResizePx.Enabled)
            form.cbCopy.Checked = False
            form.cbPrint.Checked = False
            Assert.False(form.btnCopyTo.Enabled OrElse form.chkResize.Enabled OrElse form.CopyToGreen.Visible)
            Assert.False(form.btnSelectPrinter.Enabled OrElse form.grpPrintOptions.Enabled OrElse form.PrinterGreen.Visible)
            ' Unchecked, each side shows its red indicator in place of the green one.
            Assert.True(form.CopyToRed.Visible AndAlso form.PrinterRed.Visible)
            form.chkPrefix.Checked = True
            Assert.True(form.txtPrefix.Enabled AndAlso form.txtSuffix.Enabled)
            form.chkPrefix.Checked = False
            Assert.False(form.txtPrefix.Enabled OrElse form.txtSuffix.Enabled)
        End Using
    End Sub

    <Fact>
    Sub SettingsAreKeptForTheNextStart()
        Using form = Open()
            form.txtStableTime.Value = 5
            form.txtPrintCopies.Value = 4
            form.chkPrefix.Checked = True
            form.txtPrefix.Text = "IMG_"
            form.txtSuffix.Text = "_x"
            form.cbCopy.Checked = True
            form.cbPrint.Checked = True
            form.chkResize.Checked = False
            form.txtResizePx.Value = 800
            form.Close()
        End Using
        ' After Reload the second form can only see what was written out, not values still held in
        ' memory.
        DalvoNor.My.Settings.Reload()
        Using form = Open(again:=True)
            Assert.Equal({5D, 4D, 800D}, {form.txtStableTime.Value, form.txtPrintCopies.Value, form.txtResizePx.Value})
            Assert.Equal({"IMG_", "_x"}, {form.txtPrefix.Text, form.txtSuffix.Text})
            Assert.True(form.chkPrefix.Checked AndAlso form.cbCopy.Checked AndAlso form.cbPrint.Checked AndAlso Not form.chkResize.Checked)
        End Using
    End Sub

    ''' <summary>
    ''' The folder dialogs are accepted with the folder set on the dialog behind Mono's dialog form.
    ''' btnSelectFolder stays disabled behind the trial, so the test raises its Click itself.
    ''' </summary>
    <Fact>
    Sub ChosenFoldersAreWatchedSavedAndKeptForTheNextStart()
        Dim watched = NewFolder(), target = NewFolder()
        ' pick returns a chooser that reads the dialog form's private owner field through
        ' reflection and sets SelectedPath on that object, late bound, to the given folder.
        Dim pick = Function(folder As String) New Action(Of Form)(Sub(dialog) dialog.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog).SelectedPath = folder)
        Using form = Open()
            ' OnClick is protected, so it is called through reflection; PerformClick would not
            ' click a disabled button.
            Accept(Sub() GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.btnSelectFolder, {EventArgs.Empty}), pick(watched))
            ' One choice sets the text box, the watcher's path and the saved setting alike.
            Assert.Equal({watched, watched, watched}, {form.txtFolder.Text, form.FileSystemWatcher1.Path, DalvoNor.My.Settings.SavedFolderPath})
            Assert.True(Logged(form, " - Monitoring:  " + watched))
            form.cbCopy.Checked = True
            Accept(Sub() form.btnCopyTo.PerformClick(), pick(target))
            Assert.Equal({target, target}, {form.txtCopyTo.Text, DalvoNor.My.Settings.SavedCopyFolder})
            form.Close()
        End Using
        Using form = Open(again:=True)
            Assert.Equal({watched, target}, {form.txtFolder.Text, form.txtCopyTo.Text})
        End Using

        ' A watched folder that is gone at the next start: the other settings still load.
        Directory.Delete(watched)
        Dim restarted As Form1 = Nothing
        ' Open runs inside Accept so that any modal dialog the start raises over the missing
        ' folder is answered with OK and the call returns.
        Accept(Sub() restarted = Open(again:=True))
        Using restarted
            Assert.Equal(target, restarted.txtCopyTo.Text)
            Assert.True(restarted.cbCopy.Checked AndAlso restarted.Timer1.Enabled)
        End Using
    End Sub

    <Fact>
    Sub AboutShowsTheProgramsTitleAndVersion()
        Using form = Open()
            Dim shown As String = Nothing
            ' The dialog is read in the chooser, before Accept presses its OK and it closes.
            Accept(Sub() form.AboutToolStripMenuItem1.PerformClick(), Sub(dialog) shown = dialog.Text + " " + CType(dialog, AboutBox1).LabelVersion.Text)
            ' The title plus the four-part version set in AboutBox1_Load.
            Assert.Equal("About DalvoNor - Hot Folder Version 2.1.0.0", shown)
        End Using
    End Sub

    <Fact>
    Sub ExitEndsTheMessageLoop()
        Using form = Open()
            Dim timedOut = False
            ' timer clicks Exit after half a second; late ends the loop after ten seconds and
            ' records that Exit did not.
            Dim timer As New Timer With {.Interval = 500}, late As New Timer With {.Interval = 10000}
            AddHandler timer.Tick, Sub() form.ExitToolStripMenuItem1.PerformClick()
            AddHandler late.Tick, Sub()
                                      timedOut = True
                                      Application.ExitThread()
                                  End Sub
            timer.Start()
            late.Start()
            ' Application.Run with no form returns only once the loop is ended, so the test passes
            ' only if the Exit item ends it first.
            Application.Run()
            timer.Dispose()
            late.Dispose()
            Assert.False(timedOut)
        End Using
    End Sub

End Class
