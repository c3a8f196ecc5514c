''' <summary>
''' Checks how new files in the watched folder reach the image grid. A readable picture gets one row
''' and a log line. A text file, a .png that is no picture and a name failing the prefix and suffix
''' test get no row, the last one being logged as No Match.
''' </summary>
Public Class WatchTests

    <Fact>
    Sub QueuesEachNewReadablePictureOnce()
        Using form = Open()
            Dim folder = NewFolder()
            form.txtFolder.Text = folder
            Dim picture = Path.Combine(folder, "a.png")
            WritePicture(picture, 40, 30)
            Assert.True(WaitFor(Function() form.datagridImages.RowCount = 1))
            Dim row = form.datagridImages.Rows(0).Cells
            Assert.IsType(Of Date)(row(0).Value)
            ' Cells 1 to 3 hold the full path, the done flag, still False, and the bare name.
            Assert.Equal({picture, False, "a.png"}, {row(1).Value, row(2).Value, row(3).Value})
            Assert.True(Logged(form, " - File Added:  " + picture))

            ' Made again, a text and a file that is no picture: none is queued. The last picture
            ' is, and its row shows that the events before it are handled.
            File.Delete(picture)
            WritePicture(picture, 40, 30)
            File.WriteAllText(Path.Combine(folder, "b.txt"), "text")
            File.WriteAllText(Path.Combine(folder, "c.png"), "no picture")
            WritePicture(Path.Combine(folder, "d.png"), 40, 30)
            Assert.True(WaitFor(Function() form.datagridImages.RowCount > 1))
            ' Waiting for more than one row and then asserting exactly two shows that the remade
            ' a.png, b.txt and c.png added none.
            Assert.Equal(2, form.datagridImages.RowCount)
            Assert.Equal("d.png", form.datagridImages.Rows(1).Cells(3).Value)
        End Using
    End Sub

    <Fact>
    Sub WithNameMatchingQueuesOnlyNamesWithThePrefixAndSuffix()
        Using form = Open()
            Dim folder = NewFolder()
            form.txtFolder.Text = folder
            form.chkPrefix.Checked = True
            form.txtPrefix.Text = "IMG_"
            ' IMG_0002.png has the prefix but not the suffix 01 before the extension, so matching
            ' needs both.
            form.txtSuffix.Text = "01"
            WritePicture(Path.Combine(folder, "X_0001.png"), 40, 30)
            WritePicture(Path.Combine(folder, "IMG_0002.png"), 40, 30)
            WritePicture(Path.Combine(folder, "IMG_0001.png"), 40, 30)
            Assert.True(WaitFor(Function() form.datagridImages.RowCount = 1))
            Assert.Equal("IMG_0001.png", form.datagridImages.Rows(0).Cells(3).Value)
            Assert.True(Logged(form, " - No Match:  " + Path.Combine(folder, "X_0001.png")))
            Assert.True(Logged(form, " - No Match:  " + Path.Combine(folder, "IMG_0002.png")))
        End Using
    End Sub

End Class
