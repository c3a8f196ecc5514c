''' <summary>
''' Checks that pictures appearing in the watched folder are copied to txtCopyTo once due. While
''' chkResize is on they are resized to 600 on the longer side. When it is off they are copied byte
''' for byte. When the destination is missing the error is logged and the row is still marked done.
''' Each phase waits for its row count before the next picture is written.
''' </summary>
Public Class CopyTests

    <Fact>
    Sub CopiesEachPictureWhenDue()
        Using form = Open()
            Dim folder = NewFolder(), target = NewFolder()
            ' copied(n) holds once the grid has n rows and each row's cell 2, the done flag, is
            ' True.
            Dim copied = Function(count As Integer) form.datagridImages.RowCount = count AndAlso form.datagridImages.Rows.Cast(Of DataGridViewRow).All(Function(row) row.Cells(2).Value = True)
            form.txtFolder.Text = folder
            form.cbCopy.Checked = True
            form.txtCopyTo.Text = target

            ' Resized: the longer side becomes txtResizePx (600) and the other keeps the ratio.
            WritePicture(Path.Combine(folder, "wide.png"), 800, 400)
            WritePicture(Path.Combine(folder, "tall.png"), 300, 900)
            Assert.True(WaitFor(Function() copied(2)))
            Assert.True(Logged(form, " - Copy To:  " + Path.Combine(target, "wide.png")))
            Using wide = Image.FromFile(Path.Combine(target, "wide.png")), tall = Image.FromFile(Path.Combine(target, "tall.png"))
                Assert.Equal(New Size(600, 300), wide.Size)
                ' 300x900: the height becomes 600 and the width 300*600/900 = 200.
                Assert.Equal(New Size(200, 600), tall.Size)
            End Using

            form.chkResize.Checked = False
            WritePicture(Path.Combine(folder, "same.png"), 80, 40)
            Assert.True(WaitFor(Function() copied(3)))
            Assert.Equal(File.ReadAllBytes(Path.Combine(folder, "same.png")), File.ReadAllBytes(Path.Combine(target, "same.png")))

            ' A destination that does not exist: logged, and the row is done all the same.
            form.txtCopyTo.Text = Path.Combine(target, "missing")
            WritePicture(Path.Combine(folder, "lost.png"), 80, 40)
            Assert.True(WaitFor(Function() copied(4)))
            Assert.True(Logged(form, " - ERROR:  Check destination folder is reachable"))
        End Using
    End Sub

End Class
