Imports WindowsApplication1

''' <summary>
''' Drives the form in add-folders mode: choosing the standards and project folders, the discipline
''' boxes, the structure list, and the copy done by Create Folders.
''' </summary>
Public Class FolderTests
    Inherits ProgramTest

    ReadOnly Template As String = Path.Combine(Standards, "Standards", "NORVERIO", "ProjectTools", "Template", "FolderStructure", "Design")

    <Fact>
    Public Sub ChoosingTheStandardsFolderRefusesAWrongNameAndSavesTheRightOneWithABackslash()
        Using dialogs As New Dialogs()
            Dim form = OpenForm()
            ' The standards folder's parent has the wrong name, so picking it must be refused.
            Dim parent = Path.GetDirectoryName(Standards)

            ' The first answer picks the folder in the folder dialog, and the second presses OK on
            ' the refusal message.
            dialogs.Enqueue(Dialogs.Pick(form.FolderBrowserDialog1, parent), Nothing)
            form.btnSelectODOTcadd.PerformClick()
            Assert.Contains("Please select the ODOTcadd folder.", dialogs.Shown.Last())
            Assert.Equal("", form.txtODOTcadd.Text)
            ' A refused pick clears the text box and leaves the saved setting as ProgramTest set
            ' it.
            Assert.Equal(Standards & "\", Settings.strODOTcadd)

            ' Picking the folder itself is accepted, and both the setting and the text box end
            ' with a backslash.
            dialogs.Enqueue(Dialogs.Pick(form.FolderBrowserDialog1, Standards))
            form.btnSelectODOTcadd.PerformClick()
            Assert.Equal(Standards & "\", Settings.strODOTcadd)
            Assert.Equal(Standards & "\", form.txtODOTcadd.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAProjectFolderLocksTheDisciplinesThatExist()
        ' Only Design\Survey exists, so only the survey box should end up locked.
        Dim project = Path.Combine(Scratch, "12345")
        Directory.CreateDirectory(Path.Combine(project, "Design", "Survey"))
        Using dialogs As New Dialogs()
            Dim form = OpenForm()

            dialogs.Enqueue(Dialogs.Pick(form.FolderBrowserDialog1, project))
            form.btnSelectExist.PerformClick()

            Assert.Equal(project, form.txtExistPIDFolder.Text)
            Assert.True(form.GroupDesign.Enabled)
            ' A box that is indeterminate and disabled marks a discipline whose folder already
            ' exists. Missing disciplines stay unchecked and editable.
            Assert.Equal(CheckState.Indeterminate, form.chkSurvey.CheckState)
            Assert.False(form.chkSurvey.Enabled)
            Assert.Equal(CheckState.Unchecked, form.chkDrainage.CheckState)
            Assert.True(form.chkDrainage.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AddFoldersCopiesTheCheckedDisciplinesAndLeavesExistingOnesAlone()
        ' The project is named PID_description, and the renamed copies below use 12345, the part
        ' before the underscore.
        Dim project = Path.Combine(Scratch, "12345_BRIDGE")
        Dim design = Path.Combine(project, "Design")
        Directory.CreateDirectory(Path.Combine(design, "Standards", "seed"))
        ' The survey basemap must come from this project seed, so its marker text shows which seed
        ' was copied.
        File.WriteAllText(Path.Combine(design, "Standards", "seed", "12345_Seed3d.dgn"), "3d seed")
        ' Aerial and Wall_01A exist but hold no files, and they must stay empty: nothing is copied
        ' into an existing folder.
        Directory.CreateDirectory(Path.Combine(design, "Aerial"))
        Directory.CreateDirectory(Path.Combine(design, "Structures", "Wall_01A"))
        Using dialogs As New Dialogs()
            Dim form = OpenForm()
            dialogs.Enqueue(Dialogs.Pick(form.FolderBrowserDialog1, project))
            form.btnSelectExist.PerformClick()
            form.chkDrainage.Checked = True
            form.chkGeopak.Checked = True
            form.chkSurvey.Checked = True
            form.chkStructures.Checked = True
            ' Wall_01A clashes with an existing structure folder and draws a warning, while
            ' FRA070_1234L is new.
            form.lstFolders.Items.AddRange({"FRA070_1234L", "Wall_01A"})

            form.btnCreate.PerformClick()

            ' Shown(0) is the start notice and Shown(1) is the folder dialog, so Skip(2) leaves
            ' only the messages from Create Folders.
            Assert.Equal({"Folder already exists. Folder not created: " & project & "\Design\Structures\Wall_01A", "Process complete."},
                         dialogs.Shown.Skip(2))
            Assert.Empty(Directory.GetFiles(Path.Combine(design, "Aerial")))
            Assert.Empty(Directory.GetFiles(Path.Combine(design, "Structures", "Wall_01A")))
            Assert.True(File.Exists(Path.Combine(design, "Drainage", "placeholder.txt")))
            Assert.True(File.Exists(Path.Combine(design, "Structures", "FRA070_1234L", "placeholder.txt")))
            ' Geopak receives the standard template library renamed for the project. Survey
            ' receives the standard .dty renamed to 12345_Custom.dty.
            Assert.Equal(File.ReadAllText(Path.Combine(Standards, "Standards", "Geopak", "Road", "templates", "NORVERIO_Templates.itl")),
                         File.ReadAllText(Path.Combine(design, "Geopak", "12345_Templates.itl")))
            Assert.Equal(File.ReadAllText(Path.Combine(Standards, "Standards", "seed", "seed.dty")),
                         File.ReadAllText(Path.Combine(design, "Survey", "GCS", "12345_Custom.dty")))
            Assert.Equal("3d seed", File.ReadAllText(Path.Combine(design, "Survey", "Basemaps", "12345_BE001.dgn")))
            ' An unchecked discipline such as Lighting is not created.
            Assert.False(Directory.Exists(Path.Combine(design, "Lighting")))
            ' Afterwards the new folders lock like existing ones, the structure list empties, and
            ' the progress bar is hidden at zero.
            Assert.Equal(CheckState.Indeterminate, form.chkDrainage.CheckState)
            Assert.False(form.chkDrainage.Enabled)
            Assert.Empty(form.lstFolders.Items)
            Assert.False(form.ProgressBar1.Visible)
            Assert.Equal(0, form.ProgressBar1.Value)
        End Using
    End Sub

    <Fact>
    Public Sub AddFoldersWithoutAProjectFolderSaysSo()
        Using dialogs As New Dialogs()
            Dim form = OpenForm()

            form.btnCreate.PerformClick()

            ' With no project folder chosen, Create Folders stops at a prompt and the progress bar
            ' stays hidden.
            Assert.Equal("Please select the project PID number folder", dialogs.Shown.Last())
            Assert.False(form.ProgressBar1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub StructureListNamesBridgesAndWallsRefusesDuplicatesAndRemovesTheSelectedEntry()
        Using dialogs As New Dialogs()
            Dim form = OpenForm()
            ' The structure tools need an existing project folder, and the scratch folder is
            ' enough.
            form.txtExistPIDFolder.Text = Scratch
            form.chkStructures.Checked = True
            Assert.True(form.GroupStructures.Visible)

            ' Missing fields are reported one per click: the route first, then the SLM.
            form.btnAddBridge.PerformClick()
            Assert.Equal("Enter the Route Number", dialogs.Shown.Last())
            form.cmbDistrict2.SelectedItem = "06"
            form.cmbCounty3.SelectedItem = "FRA"
            form.txtRoute.Text = "070"
            form.btnAddBridge.PerformClick()
            Assert.Equal("Enter the SLM Number", dialogs.Shown.Last())
            form.txtSLM.Text = "1234"
            ' An entry is county, route, "_", SLM and the code's first letter, so FRA, 070, 1234
            ' and R give FRA070_1234R.
            form.cmbCode.SelectedItem = "R (Right)"
            form.btnAddBridge.PerformClick()
            ' District Wide replaces the county with D plus the district, giving D06070_1234R.
            ' Adding it a second time draws the duplicate warning.
            form.cmbCounty3.SelectedItem = "District Wide"
            form.btnAddBridge.PerformClick()
            form.btnAddBridge.PerformClick()
            Assert.Equal("An entry matching this one is already included in the list", dialogs.Shown.Last())

            ' On the Walls tab, the same button adds "Wall_" plus the three-character code.
            form.TabControl1.SelectedTab = form.Walls
            form.btnAddBridge.PerformClick()
            Assert.Equal("Enter the 3-Character Wall Code", dialogs.Shown.Last())
            form.txtWallName.Text = "01A"
            form.btnAddBridge.PerformClick()
            Assert.Equal({"FRA070_1234R", "D06070_1234R", "Wall_01A"}, form.lstFolders.Items.Cast(Of String))

            ' With nothing selected, Remove only prompts.
            form.lstFolders.SelectedIndex = -1
            form.btnClearBridge.PerformClick()
            Assert.Equal("Select item to remove from the list", dialogs.Shown.Last())
            form.lstFolders.SelectedItem = "D06070_1234R"
            form.btnClearBridge.PerformClick()
            Assert.Equal({"FRA070_1234R", "Wall_01A"}, form.lstFolders.Items.Cast(Of String))

            form.chkStructures.Checked = False
            Assert.False(form.GroupStructures.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AllOnLeavesAnExistingDisciplineLockedAndAddFoldersKeepsItsFiles()
        Dim project = Path.Combine(Scratch, "12345_ROAD")
        Dim drainage = Path.Combine(project, "Design", "Drainage")
        Directory.CreateDirectory(drainage)
        ' The user's own file, with distinctive text, sits in an existing Drainage folder.
        File.WriteAllText(Path.Combine(drainage, "placeholder.txt"), "the user's")
        Using dialogs As New Dialogs()
            Dim form = OpenForm()
            dialogs.Enqueue(Dialogs.Pick(form.FolderBrowserDialog1, project))
            form.btnSelectExist.PerformClick()

            ' All On checks every unlocked box, but the existing Drainage box stays indeterminate.
            form.chkAll.Checked = True
            Assert.Equal(CheckState.Indeterminate, form.chkDrainage.CheckState)
            Assert.Equal(CheckState.Checked, form.chkAerial.CheckState)

            form.btnCreate.PerformClick()
            Assert.Equal("Process complete.", dialogs.Shown.Last())
            ' Drainage still holds just the user's file, unchanged, while the new disciplines
            ' receive placeholders.
            Assert.Equal({"placeholder.txt"}, Directory.GetFiles(drainage).Select(AddressOf Path.GetFileName))
            Assert.Equal("the user's", File.ReadAllText(Path.Combine(drainage, "placeholder.txt")))
            Assert.True(File.Exists(Path.Combine(project, "Design", "Aerial", "placeholder.txt")))
            Assert.True(File.Exists(Path.Combine(project, "Design", "Standards", "seed", "placeholder.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub AllOnChecksEveryBoxAndAllOffKeepsTheLockedOnes()
        Using dialogs As New Dialogs()
            Dim form = OpenForm()
            form.RadioCreate.Checked = True
            ' Choosing a GCS in create mode locks the survey box, as the next assertion expects.
            form.cmbGCS.SelectedIndex = 1
            Assert.False(form.chkSurvey.Enabled)

            form.chkAll.Checked = True
            Assert.Equal("All Off", form.chkAll.Text)
            Assert.True(form.chkAerial.Checked)
            Assert.True(form.chkUtilities.Checked)

            ' All Off clears the optional boxes. Geotechnical, Roadway, Standards, Geopak and
            ' Survey stay checked, so this switch cannot turn them off.
            form.chkAll.Checked = False
            Assert.Equal("All On", form.chkAll.Text)
            Assert.False(form.chkAerial.Checked)
            Assert.False(form.chkUtilities.Checked)
            Assert.True(form.chkGeotechnical.Checked)
            Assert.True(form.chkRoadway.Checked)
            Assert.True(form.chkStandards.Checked)
            Assert.True(form.chkGeopak.Checked)
            Assert.True(form.chkSurvey.Checked)
        End Using
    End Sub
End Class
