Imports System.Drawing.Printing
Imports System.Reflection

Public Class PrintTests

    ''' <summary>
    ''' Mono's printer Graphics has no clip bounds, so the drawn page is read from the framework's
    ''' preview controller: an 827x1169 page, on which a 300x100 picture is placed.
    ''' </summary>
    <Fact>
    Sub PrintsEachPictureWhenDueInTheChosenLayout()
        Using form = Open()
            Dim folder = NewFolder()
            DalvoNor.My.Settings.SavedPrinterSettings = New PrinterSettings
            DalvoNor.My.Settings.SavedPageSettings = New PageSettings
            form.txtFolder.Text = folder
            form.cbPrint.Checked = True
            form.txtPrintCopies.Value = 3
            Dim preview As New PreviewPrintController
            form.PrintDocument1.PrintController = preview
            Dim print = Function(name As String) As Bitmap
                            WritePicture(Path.Combine(folder, name), 300, 100)
                            Assert.True(WaitFor(Function() Logged(form, " - Printed:  " + Path.Combine(folder, name))))
                            Return preview.GetPreviewPageInfo().Last().Image
                        End Function
            Dim blue = Function(page As Bitmap, x As Integer, y As Integer) page.GetPixel(x, y).ToArgb() = Color.Blue.ToArgb()

            ' The hidden test print, before any picture has been printed: nothing to print.
            form.btnPrint.Visible = True
            form.btnPrint.PerformClick()

            ' Fit: the whole width, centred from top to bottom.
            form.optFit.Checked = True
            Dim fit = print("fit.png")
            Dim fitPicture As Image = GetType(Form1).GetField("PrintPicture", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
            Assert.Equal(3, form.PrintDocument1.PrinterSettings.Copies)
            Assert.True(blue(fit, 2, 584) AndAlso blue(fit, 824, 584))
            Assert.False(blue(fit, 413, 430) OrElse blue(fit, 413, 740))

            ' Fill: the whole height, so the sides are cut and the page is covered.
            form.optFill.Checked = True
            Dim fill = print("fill.png")
            Assert.True(blue(fill, 20, 20) AndAlso blue(fill, 806, 1148))
            ' The picture printed before is released.
            Assert.Throws(Of ArgumentException)(Function() fitPicture.Width)

            ' Center with a border of 100: 50 on each side.
            form.optCenter.Checked = True
            form.txtBorder.Value = 100
            Dim center = print("center.png")
            Assert.True(blue(center, 60, 584) AndAlso blue(center, 766, 584))
            Assert.False(blue(center, 40, 584) OrElse blue(center, 786, 584) OrElse blue(center, 413, 450))

            ' A picture removed while the gate holds it back: logged, and the row is done.
            form.ValratoOK.Checked = False
            WritePicture(Path.Combine(folder, "gone.png"), 300, 100)
            Assert.True(WaitFor(Function() form.datagridImages.RowCount = 4))
            File.Delete(Path.Combine(folder, "gone.png"))
            form.ValratoOK.Checked = True
            Assert.True(WaitFor(Function() form.datagridImages.Rows(3).Cells(2).Value = True))
            Assert.True(Logged(form, " - ERROR:  Could not print:  " + Path.Combine(folder, "gone.png")))
        End Using
    End Sub

End Class
