Imports WindowsApplication1

''' <summary>
''' Checks what opening the form does, the two Help menu items, and the Operation menu's reset to
''' add-folders mode.
''' </summary>
Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartShowsTheNoticeFillsTheSavedFoldersAndLandsInAddFoldersMode()
        Using dialogs As New Dialogs()
            Dim form = OpenForm()

            ' The start notice is the first dialog and is answered OK.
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

    <Fact>
    Public Sub StartWithoutTheStandardsFolderRefusesAWrongNameOnceThenSavesTheRightOneWithABackslash()
        ' A saved standards path that does not exist makes startup ask for the folder.
        Settings.strODOTcadd = Path.Combine(Scratch, "gone") & "\"
        Dim form = WindowsApplication1.My.MyProject.Forms.frmNewProject
        Dim parent = Path.GetDirectoryName(Standards)
        ' The answers are: OK for the notice, a wrongly named folder, OK for the refusal, then the
        ' right folder. The lowercase name is accepted.
        Using dialogs As New Dialogs(Nothing, Dialogs.Pick(form.FolderBrowserDialog1, Path.Combine(Scratch, "Standards")), Nothing,
                                     Dialogs.Pick(form.FolderBrowserDialog1, Path.Combine(parent, "odotcadd")))
            form.Show()

            ' Shown(1) is the folder dialog itself, so the refusal lands at index 2.
            Assert.Contains("Please select the ODOTcadd folder.", dialogs.Shown(2))
            Assert.Equal(Path.Combine(parent, "odotcadd") & "\", Settings.strODOTcadd)
            Assert.Equal(Path.Combine(parent, "odotcadd") & "\", form.txtODOTcadd.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StartWithoutTheStandardsFolderClosesWhenTheDialogIsCancelled()
        Settings.strODOTcadd = Path.Combine(Scratch, "gone") & "\"
        ' Cancelling the folder dialog makes the form show the requirement message and then
        ' dispose itself.
        Using dialogs As New Dialogs(Nothing, Dialogs.Cancel)
            Dim form = OpenForm()

            Assert.Equal("The ODOTcadd folder location must be specified before using this application", dialogs.Shown(2))
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub HelpInstructionsSaysSoWhenTheHelpFileIsMissing()
        Using dialogs As New Dialogs()
            Dim form = OpenForm()
            ' The setting is changed after opening, so the Help item looks for its file in the
            ' empty scratch folder.
            Settings.strODOTcadd = Scratch & "\"

            form.InstructionsToolStripMenuItem.PerformClick()

            Assert.Equal("Help file not found.", dialogs.Shown.Last())
        End Using
    End Sub

    <Fact>
    Public Sub HelpAboutShowsTheProgramsVersionAndClosesOnOK()
        Using dialogs As New Dialogs()
            Dim form = OpenForm()

            form.AboutToolStripMenuItem.PerformClick()
            ' The About item shows the default AboutBox1 instance, which is why it is read from
            ' My.Forms.
            Dim about = WindowsApplication1.My.MyProject.Forms.AboutBox1

            Assert.True(about.Visible)
            Assert.Equal("ODOTcadd: Create New Project", about.lblTitle.Text)
            Assert.Equal("Version " & WindowsApplication1.My.MyProject.Application.Info.Version.ToString(), about.lblVersion.Text)
            about.cmbOK.PerformClick()
            ' OK closes the modeless box, which disposes it.
            Assert.True(about.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub OperationAddFoldersResetsTheFormToThatMode()
        Using dialogs As New Dialogs()
            Dim form = OpenForm()
            ' Create mode is chosen first so that the menu item has something to reset.
            form.RadioCreate.Checked = True
            Assert.Equal("Create New Project", form.btnCreate.Text)

            form.AddFoldersToExistingProjectToolStripMenuItem.PerformClick()

            Assert.True(form.RadioModify.Checked)
            Assert.True(form.GroupModify.Visible)
            Assert.False(form.GroupCreate.Visible)
            Assert.Equal("Create Folders", form.btnCreate.Text)
            ' The reset also clears the discipline boxes.
            Assert.Equal(CheckState.Unchecked, form.chkRoadway.CheckState)
        End Using
    End Sub
End Class
