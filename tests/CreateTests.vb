Imports System.ComponentModel
Imports System.Reflection
Imports WindowsApplication1

''' <summary>
''' Drives the form in create mode and checks the project folder, seed copies, PCF file and
''' discipline folders it writes under the scratch folder.
''' </summary>
Public Class CreateTests
    Inherits ProgramTest

    ReadOnly Seeds As String = Path.Combine(Standards, "Standards", "seed")

    ' The code keeps the create mode's entry retired; its radio button is checked here instead.
    Private Function CreateMode(dialogs As Dialogs, county As String) As frmNewProject
        ' OpenForm's start notice is recorded in Shown(0) and answered OK, so later messages start
        ' at index 1.
        Dim form = OpenForm()
        form.RadioCreate.Checked = True
        ' The GCS list is filled from district and county. With FRA chosen, the first test expects
        ' OH83/2011-SF.
        form.cmbDistrict.SelectedItem = "06"
        form.cmbCounty.SelectedItem = county
        Return form
    End Function

    <Fact>
    Public Sub CreateNewProjectMakesTheFolderSeedsPCFAndTheCheckedDisciplines()
        Using dialogs As New Dialogs()
            Dim form = CreateMode(dialogs, "FRA")
            Assert.Equal("OH83/2011-SF", form.cmbGCS.SelectedItem)
            form.chkCounty.Checked = True
            form.txtPID.Text = "123456"
            form.txtDescription.Text = "BRIDGE"
            form.chkDrainage.Checked = True
            form.chkStructures.Checked = True
            ' Adding straight to the list skips the Add Bridge checks that FolderTests covers.
            form.lstFolders.Items.Add("FRA070_1234L")

            form.btnCreate.PerformClick()

            ' With chkCounty checked, the project sits in a county folder and is named
            ' PID_description: Scratch\FRA\123456_BRIDGE.
            Dim design = Path.Combine(Scratch, "FRA", "123456_BRIDGE", "Design")
            Dim seed3d = File.ReadAllText(Path.Combine(Seeds, "OH83-2011-SF_Seed3d.dgn"))
            ' The seed source is named after the GCS with "/" written as "-". The copies are named
            ' 12345, the first five digits of PID 123456.
            Assert.Equal(File.ReadAllText(Path.Combine(Seeds, "OH83-2011-SF_Seed2d.dgn")), File.ReadAllText(Path.Combine(design, "Standards", "seed", "12345_Seed2d.dgn")))
            Assert.Equal(seed3d, File.ReadAllText(Path.Combine(design, "Standards", "seed", "12345_Seed3d.dgn")))
            ' The PCF holds exactly two lines: the FRA_PID_description name, and the project
            ' folder with a trailing backslash.
            Assert.Equal({"_USTN_PROJECTNAME = FRA_123456_BRIDGE", "_USTN_PROJECTDATA = " & Scratch & "\FRA\123456_BRIDGE\"},
                         File.ReadAllLines(Path.Combine(Scratch, "FRA_123456_BRIDGE.pcf")))
            Assert.True(File.Exists(Path.Combine(design, "Roadway", "placeholder.txt")))
            Assert.True(File.Exists(Path.Combine(design, "Drainage", "placeholder.txt")))
            Assert.True(File.Exists(Path.Combine(design, "Structures", "FRA070_1234L", "placeholder.txt")))
            ' The survey basemap is a renamed copy of the 3d seed.
            Assert.Equal(seed3d, File.ReadAllText(Path.Combine(design, "Survey", "Basemaps", "12345_BE001.dgn")))
            Assert.Equal("Process complete.", dialogs.Shown.Last())
        End Using
    End Sub

    <Fact>
    Public Sub AnExistingProjectFolderOrPCFMakesNothingNew()
        ' With chkCounty unchecked, names are the bare PID. A folder for 12345 blocks the first
        ' attempt, and a 12346.pcf blocks the second.
        Directory.CreateDirectory(Path.Combine(Scratch, "12345"))
        File.WriteAllText(Path.Combine(Scratch, "12346.pcf"), "")
        ' Yes answers the "Project already exists" prompt. That answer switches the form to
        ' add-folders mode on the existing folder instead of writing anything.
        Using dialogs As New Dialogs(Nothing, Dialogs.Yes)
            Dim form = CreateMode(dialogs, "FRA")
            form.txtPID.Text = "12345"
            form.btnCreate.PerformClick()

            Assert.StartsWith("Project already exists:", dialogs.Shown(1))
            Assert.True(form.RadioModify.Checked)
            Assert.Equal(Scratch & "\12345", form.txtExistPIDFolder.Text)
            Assert.False(File.Exists(Path.Combine(Scratch, "12345.pcf")))
            Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(Scratch, "12345")))

            ' Back in create mode, a PCF clash clears the PID box and creates no folder.
            form.RadioCreate.Checked = True
            form.txtPID.Text = "12346"
            form.btnCreate.PerformClick()

            Assert.StartsWith("Unable to proceed. The following PCF File already exists:", dialogs.Shown.Last())
            Assert.Equal("", form.txtPID.Text)
            Assert.False(Directory.Exists(Path.Combine(Scratch, "12346")))
        End Using
    End Sub

    <Fact>
    Public Sub ADistrictWideProjectIsNamedForItsDistrictAndTakesTheUndefinedGCS()
        Using dialogs As New Dialogs()
            Dim form = CreateMode(dialogs, "FRA")
            ' District Wide forces the Undefined GCS and names the project after the district:
            ' DIST06_12345, stored under D06.
            form.cmbCounty.SelectedItem = "District Wide"
            Assert.Equal("Undefined", form.cmbGCS.SelectedItem)
            form.chkCounty.Checked = True
            form.txtPID.Text = "12345"

            form.btnCreate.PerformClick()

            Assert.Equal(File.ReadAllText(Path.Combine(Seeds, "Undefined_Seed2d.dgn")),
                         File.ReadAllText(Path.Combine(Scratch, "D06", "12345", "Design", "Standards", "seed", "12345_Seed2d.dgn")))
            Assert.Equal("_USTN_PROJECTNAME = DIST06_12345", File.ReadAllLines(Path.Combine(Scratch, "DIST06_12345.pcf"))(0))
        End Using
    End Sub

    <Fact>
    Public Sub ThePIDMustBeGivenAndNumericTheDescriptionPlainAndNeverAPIDGives000000()
        Using dialogs As New Dialogs()
            Dim form = CreateMode(dialogs, "FRA")
            ' An empty PID stops Create with a prompt before anything is written.
            form.btnCreate.PerformClick()
            Assert.Equal("Please enter the PID number", dialogs.Shown.Last())

            ' Setting the text validates it at once. A non-numeric PID is warned about and
            ' cleared, and the discipline group stays disabled until a valid PID is given.
            form.txtPID.Text = "12A45"
            Assert.Equal("PID Numbers must be numeric", dialogs.Shown.Last())
            Assert.Equal("", form.txtPID.Text)
            Assert.False(form.GroupDesign.Enabled)
            form.txtPID.Text = "12345"
            Assert.True(form.GroupDesign.Enabled)

            ' Validating normally fires only when focus moves, so the protected OnValidating is
            ' invoked through reflection on the description box.
            Dim validate = GetType(Control).GetMethod("OnValidating", BindingFlags.NonPublic Or BindingFlags.Instance)
            form.txtDescription.Text = "ramp-1.b_x"
            validate.Invoke(form.txtDescription, {New CancelEventArgs()})
            ' Letters, digits, "-", "." and "_" pass and are upper-cased. A space makes the whole
            ' value cleared, with a warning.
            Assert.Equal("RAMP-1.B_X", form.txtDescription.Text)
            form.txtDescription.Text = "RAMP 1"
            validate.Invoke(form.txtDescription, {New CancelEventArgs()})
            Assert.Equal("", form.txtDescription.Text)
            Assert.StartsWith("Only Alphanumeric characters", dialogs.Shown.Last())

            ' No PID sets the fixed PID 000000, locks the PID box and selects the Undefined GCS.
            form.chkNOPID.Checked = True
            Assert.Equal("000000", form.txtPID.Text)
            Assert.False(form.txtPID.Enabled)
            Assert.Equal("Undefined", form.cmbGCS.SelectedItem)
        End Using
    End Sub
End Class
