''' <summary>
''' Opens the form without passing the trial gate and checks its title, that the expired trial is
''' shown, and that folder selection stays disabled.
''' </summary>
Public Class StartTests

    <Fact>
    Sub OpensWithItsTitleAndShowsTheExpiredTrial()
        Using form = Open(pastGate:=False)
            Assert.Equal("DalvoNor - Hot Folder 2.1", form.Text)
            form.Ping("dalvonor")
            Assert.True(form.lblValrato.Visible)
            Assert.Equal("TRIAL HAS EXPIRED", form.lblValrato.Text)
            Assert.False(form.ValratoOK.Checked)
            Assert.False(form.btnSelectFolder.Enabled)
        End Using
    End Sub

End Class
