Imports System.Drawing.Printing

Public Class PrinterSetupTests

    <Fact>
    Sub PrinterSetupKeepsTheChosenPrinterForTheNextStart()
        ' A new PrinterSettings names the system's default printer, the one the setup dialog
        ' should keep.
        Dim printer = New PrinterSettings().PrinterName
        Dim paper As String
        Using form = Open()
            form.cbPrint.Checked = True
            ' Accept presses OK on the print setup dialog without changing its choice.
            Accept(Sub() form.PrintToolStripMenuItem.PerformClick())
            Assert.Equal(printer, form.txtPrinter.Text)
            paper = DalvoNor.My.Settings.SavedPageSettings.PaperSize.PaperName
            Assert.True(form.PrinterOK())
            Assert.True(form.PrinterGreen.Visible AndAlso Not form.PrinterRed.Visible)
        End Using

        DalvoNor.My.Settings.Reload()
        ' After Reload the paper name must come back from the saved settings.
        Assert.Equal(paper, DalvoNor.My.Settings.SavedPageSettings.PaperSize.PaperName)
        Using form = Open(again:=True)
            Assert.Equal(printer, form.txtPrinter.Text)

            ' A name that is no printer fails before its IsValid is read: an error box, and False.
            form.cbPrint.Checked = True
            form.txtPrinter.Text = "NoSuchPrinter"
            Dim valid As Boolean = True
            ' PrinterOK runs inside Accept because the failure shows an error box, which must be
            ' dismissed for the call to return.
            Accept(Sub() valid = form.PrinterOK())
            Assert.False(valid)
        End Using
    End Sub

End Class
