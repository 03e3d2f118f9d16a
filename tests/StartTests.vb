Imports WindowsApplication1

Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartShowsTheNoticeFillsTheSavedFoldersAndLandsInAddFoldersMode()
        Using dialogs As New Dialogs()
            Dim form = OpenForm(dialogs)

            Assert.StartsWith("Projects should no longer be created", dialogs.Shown(0))
            Assert.Equal(Standards & "\", form.txtODOTcadd.Text)
            Assert.Equal(Scratch, form.txtProjectData.Text)
            Assert.Equal(Scratch, form.txtProjectPCF.Text)
            Assert.True(form.RadioModify.Checked)
            Assert.True(form.GroupModify.Visible)
            Assert.False(form.GroupCreate.Visible)
            Assert.Equal("Create Folders", form.btnCreate.Text)
        End Using
    End Sub
End Class
