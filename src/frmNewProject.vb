''' <summary>
''' Creates a new project folder tree with its seeds and PCF, or adds discipline folders to an
''' existing project, copying each folder from templates under the standards root kept in
''' My.Settings.strODOTcadd. The discipline checkboxes carry the plan: Checked means copy, and
''' Indeterminate with the box disabled means the folder already exists or has just been copied. On
''' the create path btnCreate_Click calls CreateNewProject, whose checkProjectFolder and
''' checkPCFFile set the stPIDPath and stPCFPath fields before anything is written, and
''' CreateNewProject then hands the folder to AddFolders. On the add path
''' txtExistPIDFolder_TextChanged marks the existing folders and btnCreate_Click calls AddFolders
''' directly. The district and county lists choose the GCS item, any GCS change locks Survey and
''' Geopak checked, and chosen folders are saved in My.Settings and restored on load.
''' </summary>
Public Class frmNewProject

    ' The project folder and the PCF, as checkProjectFolder and checkPCFFile computed them for
    ' CreateNewProject.
    Dim stPIDPath As String
    ''' <summary>
    ''' Both fields are set as side effects of the checks rather than returned. stPCFPath is set
    ''' only when checkProjectFolder returns False, because CreateNewProject calls checkPCFFile
    ''' after OrElse, so code that reads the fields must run after those calls in the same click.
    ''' </summary>
    Dim stPCFPath As String

    ''' <summary>
    ''' Picks the root under which checkProjectFolder builds new project folders. The choice is
    ''' written to My.Settings, so frmNewProject_Load and btnSelectExist_Click start from it next
    ''' time.
    ''' </summary>
    Private Sub btnSelectData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectData.Click
        'Select the Project Data Downloads folder
        FolderBrowserDialog1.Description = "Select the Project Data Folder"
        ' The new-folder button is on here and for the PCF picker, but off for the standards and
        ' existing-project pickers, so a missing data root can be made from the dialog.
        FolderBrowserDialog1.ShowNewFolderButton = True

        ' On Cancel, neither the text box nor the setting changes.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            txtProjectData.Text = FolderBrowserDialog1.SelectedPath
            My.Settings.strProjectData = FolderBrowserDialog1.SelectedPath
            ' A failed save is swallowed. The setting still holds the new value in memory for the
            ' rest of the session, and txtProjectData already shows it.
            Try
                My.Settings.Save()
            Catch ex As Exception
            End Try
        End If

    End Sub


    ''' <summary>
    ''' The dialog opens with whatever Description and ShowNewFolderButton the last picker left on
    ''' the shared FolderBrowserDialog1, and nothing is written to My.Settings.
    ''' </summary>
    Public Sub ChooseFolder()
        'this sub is not currently being used

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

            txtProjectData.Text = FolderBrowserDialog1.SelectedPath

        End If

    End Sub

    ''' <summary>
    ''' GroupModify is moved to (12, 81) before RadioModify is checked further down, because
    ''' RadioModify_CheckedChanged stacks GroupDesign, GroupStructures, the bar and the button below
    ''' GroupModify's position.
    ''' </summary>
    Private Sub frmNewProject_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The notice appears on every load before any control is set up, and the form still opens
        ' and works after it is dismissed.
        MessageBox.Show("Projects should no longer be created for the ODOTcadd standards (Microstation SS4-10/PowerGEOPAK SS4-10). Please use the Create WorkSet app from the SOLRIMEX CONNECT Workspace!!!")

        ' Index 0 is "Undefined" in the designer list. Changing the index raises
        ' cmbGCS_SelectedIndexChanged, which checks and locks chkSurvey and chkGeopak.
        cmbGCS.SelectedIndex = 0
        TabControl1.SelectedIndex = 0    'set the bridge structures to be selected by default
        chkCounty.Checked = False        'set the default to not include county

        ' Both mode groups share this spot, and the radio handlers show only one of them. For
        ' example, a GroupCreate 100 pixels high puts GroupDesign at Y 187 (81 + 100 + 6).
        GroupModify.Location = New System.Drawing.Point(12, 81)
        GroupCreate.Location = New System.Drawing.Point(12, 81)
        GroupDesign.Location = New System.Drawing.Point(12, GroupCreate.Location.Y + GroupCreate.Size.Height + 6)
        ProgressBar1.Location = New System.Drawing.Point(12, GroupDesign.Location.Y + GroupDesign.Size.Height + 6)
        ' The bar starts at X 12 and the button's X is the bar's width plus 12, so the button
        ' begins exactly where the bar ends, on the same row.
        btnCreate.Location = New System.Drawing.Point(ProgressBar1.Size.Width + 12, GroupDesign.Location.Y + GroupDesign.Size.Height + 6)


        'set the ODOTcadd folder location
        If My.Settings.strODOTcadd <> "" Then
            ' A saved standards path that no longer exists starts the search. An empty setting
            ' skips the search and leaves txtODOTcadd blank.
            If Not My.Computer.FileSystem.DirectoryExists(My.Settings.strODOTcadd) Then
                Dim flOkay As Boolean
                ' getODOTcadd returns False only when the user picks a folder with the wrong last
                ' name, so the second call gives one more chance. A second wrong pick leaves the
                ' old setting in place and the form open.
                flOkay = getODOTcadd()
                If flOkay = False Then
                    flOkay = getODOTcadd()
                End If
            Else
                ' The saved path already ends with a backslash, as getODOTcadd and
                ' btnSelectODOTcadd_Click store it.
                txtODOTcadd.Text = My.Settings.strODOTcadd
            End If
        End If

        ' A saved data root is shown only while it still exists. Otherwise the box stays empty,
        ' and CreateNewProject asks for it when Create is clicked.
        If My.Settings.strProjectData <> "" Then
            If My.Computer.FileSystem.DirectoryExists(My.Settings.strProjectData) Then
                txtProjectData.Text = My.Settings.strProjectData
            End If
        End If

        ' DirectoryExists is the right test here because the setting holds the folder the PCF goes
        ' into, not the PCF file itself.
        If My.Settings.strProjectPCF <> "" Then
            If My.Computer.FileSystem.DirectoryExists(My.Settings.strProjectPCF) Then
                txtProjectPCF.Text = My.Settings.strProjectPCF
            End If
        End If

        ' Add Folders is the starting mode. When this changes the check,
        ' RadioModify_CheckedChanged runs, places GroupDesign, GroupStructures, the bar and the
        ' button, and resets every discipline box.
        RadioModify.Checked = True

        ' From here on, any error in creating or posting the usage record is ignored so the form
        ' still loads. On Error GoTo 0 at the end turns the handling off again.
        On Error Resume Next
        ' When GAnalyticsCheck is False, this New instance is the one posted and torn down below.
        ' Otherwise it is replaced by whatever registerUA returns, which may be Nothing, hence the
        ' test that follows.
        Dim uaCNP As New cUAMeasure
        If UA.GAnalyticsCheck = True Then
            uaCNP = UA.registerUA("CreateNewProject.Open")
        End If

        ' The empty Then branch makes this an "is not Nothing" test. The object is posted, torn
        ' down and released in that order.
        If uaCNP Is Nothing Then
        Else
            uaCNP.postAppKill()
            uaCNP.tearDown()
            uaCNP = Nothing
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Finds the standards root in a fixed order: an existing I:\ODOTcadd, then C:\ODOTcadd, then a
    ''' folder the user picks. The result is stored in My.Settings.strODOTcadd with a trailing
    ''' backslash and shown in txtODOTcadd. Returns False only for a pick whose last segment has the
    ''' wrong name.
    ''' </summary>
    Private Function getODOTcadd() As Boolean

        Dim flOkay As Boolean
        flOkay = True

        ' The first drive that has the folder wins, and the later candidates are not looked at.
        If My.Computer.FileSystem.DirectoryExists("I:\ODOTcadd") = True Then
            ' The trailing backslash matters: every template path in this form appends
            ' "Standards\..." or "Local\..." straight onto this setting.
            My.Settings.strODOTcadd = "I:\ODOTcadd\"
            txtODOTcadd.Text = "I:\ODOTcadd\"
            ' A save failure is ignored, and the value stays set for this session.
            Try
                My.Settings.Save()
            Catch ex As Exception
            End Try
        ElseIf My.Computer.FileSystem.DirectoryExists("C:\ODOTcadd") = True Then
            My.Settings.strODOTcadd = "C:\ODOTcadd\"
            txtODOTcadd.Text = "C:\ODOTcadd\"
            Try
                My.Settings.Save()
            Catch ex As Exception
            End Try
        Else
            FolderBrowserDialog1.Description = "Select the ODOTcadd folder containing the NORVERIO CADD Standards"
            ' With no new-folder button, the user must pick a standards folder that already exists
            ' with its contents.
            FolderBrowserDialog1.ShowNewFolderButton = False
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                Dim tmp() As String
                Dim stFold As String
                ' Only the last path segment, after the last '\' or '/', is compared, ignoring case. For example,
                ' "D:\Work\NorverioCadd" passes. A drive root such as "D:\" splits into "D:" and an
                ' empty segment, so it fails.
                tmp = Split(Replace(FolderBrowserDialog1.SelectedPath, "/", "\"), "\")
                stFold = UCase(tmp(UBound(tmp)))
                ' A wrong name shows the chosen path and leaves the setting unchanged. The False
                ' return lets frmNewProject_Load ask once more.
                If stFold <> "ODOTCADD" Then
                    Dim stMsg As String
                    stMsg = "You selected the following folder: " & vbCrLf
                    stMsg = stMsg & FolderBrowserDialog1.SelectedPath & " " & vbCrLf
                    stMsg = stMsg & "Please select the ODOTcadd folder."
                    MsgBox(stMsg)
                    flOkay = False
                Else
                    ' A normal folder's SelectedPath has no separator at its end, so the backslash
                    ' the template paths rely on is added here.
                    My.Settings.strODOTcadd = FolderBrowserDialog1.SelectedPath & "\"
                    Try
                        My.Settings.Save()
                        ' txtODOTcadd is updated only after Save succeeds. On a failed save the
                        ' setting holds the new path in memory while the box keeps its old text.
                        txtODOTcadd.Text = FolderBrowserDialog1.SelectedPath & "\"
                    Catch ex As Exception
                    End Try
                End If
            Else
                MsgBox("The ODOTcadd folder location must be specified before using this application")
                ' The form closes from inside the search, and the function still returns True, so
                ' frmNewProject_Load does not ask a second time.
                Me.Close()
            End If
        End If

        ' A Cancel still reaches this line with flOkay True, after Me.Close has been requested.
        Return flOkay

    End Function

    ''' <summary>
    ''' The On Error Resume Next above also covers AddFolders, which has no handler of its own. An
    ''' error anywhere inside it, such as a missing template folder or a failed copy, ends
    ''' AddFolders at that point and execution resumes here after the call. The remaining
    ''' disciplines are skipped and no "Process complete." message appears; the progress bar, still
    ''' visible then, tells of it at the end, where a message says so and the bar is hidden.
    ''' </summary>
    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        On Error Resume Next
        ' RadioCreate chooses the create path; otherwise the add path runs on txtExistPIDFolder.
        ' Both paths can end in AddFolders.
        If RadioCreate.Checked = True Then
            ' The county is required only when chkCounty puts it into the path. And evaluates both
            ' sides, which does no harm here.
            If chkCounty.Checked = True And cmbCounty.Text = "" Then
                MsgBox("Please select a county")
                Exit Sub
            Else
                ' Same record pattern as in frmNewProject_Load, with its own event name.
                Dim uaCreate As New cUAMeasure()
                If UA.GAnalyticsCheck = True Then
                    uaCreate = UA.registerUA("CreateNewProject.Create")
                End If
                ' CreateNewProject may stop early on missing input or an existing project, and the
                ' record is still torn down after it returns.
                CreateNewProject()

                If uaCreate Is Nothing Then
                Else
                    uaCreate.postAppKill()
                    uaCreate.tearDown()
                    uaCreate = Nothing
                End If
            End If
        Else
            ' Same record pattern for the add path, with its own event name.
            Dim uaAdd As New cUAMeasure()
            If UA.GAnalyticsCheck = True Then
                uaAdd = UA.registerUA("CreateNewProject.AddFolders")
            End If

            ' An empty txtExistPIDFolder is caught inside AddFolders before the bar is shown.
            AddFolders(txtExistPIDFolder.Text)

            If uaAdd Is Nothing Then
            Else
                uaAdd.postAppKill()
                uaAdd.tearDown()
                uaAdd = Nothing
            End If
        End If
        ' CreateNewProject's early exits and AddFolders' empty-folder exit happen before the bar
        ' is shown, so they give no message here.
        If ProgressBar1.Visible = True Then
            MsgBox("Process not complete.")
            ' Resetting Value to 0, as AddFolders does on success, makes the next run start the
            ' bar from empty.
            ProgressBar1.Visible = False
            ProgressBar1.Value = 0
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Copies each checked discipline from the template tree under My.Settings.strODOTcadd into
    ''' PIDFolder\Design, adds seeds and a template library for some, then runs SetRights.bat if it
    ''' exists. Both modes use it. A discipline it copies ends Indeterminate and disabled, so a
    ''' second click does not copy it again. Errors are not caught here and end the sub, as
    ''' btnCreate_Click describes.
    ''' </summary>
    Private Sub AddFolders(ByVal PIDFolder As String)

        'declarations
        Dim stAddfolder As String

        ' This check runs before the bar is shown, so this exit produces no "Process not
        ' complete." message.
        If PIDFolder = "" Then
            MsgBox("Please select the project PID number folder")
            Exit Sub
        End If

        ProgressBar1.Visible = True
        ' Ten PerformStep calls are spread through the sub. How far each moves the bar depends on
        ' its Step and Maximum, which are not set in this code.
        ProgressBar1.PerformStep()

        Dim DesignFolder As String
        Dim STRMFolder As String
        Dim StructureFolder As String

        Dim stParts() As String
        Dim stPID As String

        ' The PID is the first five characters of the last path segment, after the last '\' or '/'. For example,
        ' "P:\Data\12345_BRIDGE" gives "12345", and a six-character name such as "000000" gives
        ' "00000". A name shorter than five characters is used whole. A path ending in a separator
        ' gives an empty last segment and an empty PID.
        stParts = Split(Replace(PIDFolder, "/", "\"), "\")
        stPID = stParts(UBound(stParts))
        stPID = Microsoft.VisualBasic.Left(stPID, 5)


        ' Every discipline folder goes under PIDFolder\Design. CopyDirectory creates a target
        ' folder that does not exist yet.
        DesignFolder = PIDFolder & "\Design"

        Dim DesignSub As String

        Dim seedFile As String
        Dim userSeedFile As String

        userSeedFile = ""                 'This is the file path variable for the baseline file

        ' The seed names use the five-character PID, matching what CreateNewProject wrote. For an
        ' existing project, the seeds are found only if they follow that naming.
        If My.Computer.FileSystem.FileExists(DesignFolder & "\Standards\seed\" & stPID & "_Seed2d.dgn") = True Then
            seedFile = DesignFolder & "\Standards\seed\" & stPID & "_Seed2d.dgn"
        End If

        ' Only the 3D seed is used below, as the Survey basemap. When it is missing, userSeedFile
        ' stays empty and no basemap is copied.
        If My.Computer.FileSystem.FileExists(DesignFolder & "\Standards\seed\" & stPID & "_Seed3d.dgn") = True Then
            userSeedFile = DesignFolder & "\Standards\seed\" & stPID & "_Seed3d.dgn"
        End If


        ProgressBar1.PerformStep()

        'Add the folders if the checkbox is selected
        If chkAerial.CheckState = CheckState.Checked Then
            DesignSub = "Aerial"
            stAddfolder = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\Aerial"
            My.Computer.FileSystem.CopyDirectory(stAddfolder, DesignFolder & "\" & DesignSub, True)
            ' Indeterminate is the same state txtExistPIDFolder_TextChanged gives folders found on
            ' disk, and chkAll_CheckedChanged's on branch leaves it alone.
            chkAerial.CheckState = CheckState.Indeterminate
            chkAerial.Enabled = False
        End If


        ' Same copy-and-mark pattern as Aerial, for Drainage.
        If chkDrainage.CheckState = CheckState.Checked Then
            DesignSub = "Drainage"
            stAddfolder = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\Drainage"
            My.Computer.FileSystem.CopyDirectory(stAddfolder, DesignFolder & "\" & DesignSub, True)
            chkDrainage.CheckState = CheckState.Indeterminate
            chkDrainage.Enabled = False
        End If

        ProgressBar1.PerformStep()


        ' Geopak also gets the template library, when the standards tree has it, renamed with the
        ' PID. For PID "12345" it becomes Design\Geopak\12345_Templates.itl.
        If chkGeopak.CheckState = CheckState.Checked Then
            DesignSub = "Geopak"
            stAddfolder = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\Geopak"
            My.Computer.FileSystem.CopyDirectory(stAddfolder, DesignFolder & "\" & DesignSub, True)

            'add a template library
            If My.Computer.FileSystem.FileExists(My.Settings.strODOTcadd & "Standards\Geopak\Road\templates\NORVERIO_Templates.itl") = True Then
                ' This runs after the folder copy, so the Geopak target folder already exists for
                ' FileCopy.
                FileCopy(My.Settings.strODOTcadd & "Standards\Geopak\Road\templates\NORVERIO_Templates.itl", DesignFolder & "\" & DesignSub & "\" & stPID & "_Templates.itl")
            End If

            chkGeopak.CheckState = CheckState.Indeterminate
            chkGeopak.Enabled = False
        End If

        ' Geotechnical is checked and disabled by default on the create path, so every new project
        ' reaches this copy unless an earlier error ends the sub.
        If chkGeotechnical.CheckState = CheckState.Checked Then
            DesignSub = "Geotechnical"
            stAddfolder = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\Geotechnical"
            My.Computer.FileSystem.CopyDirectory(stAddfolder, DesignFolder & "\" & DesignSub, True)
            chkGeotechnical.CheckState = CheckState.Indeterminate
            chkGeotechnical.Enabled = False
        End If

        ProgressBar1.PerformStep()

        If chkLandscape.CheckState = CheckState.Checked Then
            DesignSub = "Landscape"
            stAddfolder = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\Landscape"
            My.Computer.FileSystem.CopyDirectory(stAddfolder, DesignFolder & "\" & DesignSub, True)
            chkLandscape.CheckState = CheckState.Indeterminate
            chkLandscape.Enabled = False
        End If

        If chkLighting.CheckState = CheckState.Checked Then
            DesignSub = "Lighting"
            stAddfolder = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\Lighting"
            My.Computer.FileSystem.CopyDirectory(stAddfolder, DesignFolder & "\" & DesignSub, True)
            chkLighting.CheckState = CheckState.Indeterminate
            chkLighting.Enabled = False
        End If

        ProgressBar1.PerformStep()

        ' Same pattern for MOT and then Roadway. Roadway, like Geotechnical, is locked checked on
        ' the create path.
        If chkMOT.CheckState = CheckState.Checked Then
            DesignSub = "MOT"
            stAddfolder = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\MOT"
            My.Computer.FileSystem.CopyDirectory(stAddfolder, DesignFolder & "\" & DesignSub, True)
            chkMOT.CheckState = CheckState.Indeterminate
            chkMOT.Enabled = False
        End If

        If chkRoadway.CheckState = CheckState.Checked Then
            DesignSub = "Roadway"
            stAddfolder = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\Roadway"
            My.Computer.FileSystem.CopyDirectory(stAddfolder, DesignFolder & "\" & DesignSub, True)
            chkRoadway.CheckState = CheckState.Indeterminate
            chkRoadway.Enabled = False
        End If

        ProgressBar1.PerformStep()

        If chkRW.CheckState = CheckState.Checked Then
            DesignSub = "RW"
            stAddfolder = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\RW"
            My.Computer.FileSystem.CopyDirectory(stAddfolder, DesignFolder & "\" & DesignSub, True)
            chkRW.CheckState = CheckState.Indeterminate
            chkRW.Enabled = False
        End If

        If chkSignals.CheckState = CheckState.Checked Then
            DesignSub = "Signals"
            stAddfolder = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\Signals"
            My.Computer.FileSystem.CopyDirectory(stAddfolder, DesignFolder & "\" & DesignSub, True)
            chkSignals.CheckState = CheckState.Indeterminate
            chkSignals.Enabled = False
        End If

        ' On the create path CreateNewProject has already copied Standards and set this box
        ' Indeterminate, so this copy runs only in Add Folders mode.
        If chkStandards.CheckState = CheckState.Checked Then
            DesignSub = "Standards"
            stAddfolder = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\Standards"
            My.Computer.FileSystem.CopyDirectory(stAddfolder, DesignFolder & "\" & DesignSub, True)
            chkStandards.CheckState = CheckState.Indeterminate
            chkStandards.Enabled = False
        End If

        ProgressBar1.PerformStep()

        'Create the structures folder if any of the structures checkboxes are selected
        If chkStructures.CheckState = CheckState.Checked Then

            STRMFolder = DesignFolder & "\Structures"
            ' CreateDirectory does nothing when the folder already exists, so a later run adds new
            ' entries beside earlier ones.
            My.Computer.FileSystem.CreateDirectory(STRMFolder)

            ' With the box checked but an empty list, only the empty Design\Structures folder is
            ' made.
            If lstFolders.Items.Count > 0 Then
                For N As Integer = 0 To lstFolders.Items.Count - 1
                    'Add Structure Folder
                    StructureFolder = DesignFolder & "\Structures\" & lstFolders.Items(N)
                    ' An entry whose folder exists is reported and skipped, so that structure's
                    ' files are not overwritten, and the remaining entries are still processed.
                    If My.Computer.FileSystem.DirectoryExists(StructureFolder) = True Then
                        MsgBox("Folder already exists. Folder not created: " & StructureFolder)
                    Else
                        ' MkDir creates the empty folder, and CopyDirectory then fills it from the
                        ' template.
                        MkDir(StructureFolder)
                        Dim CopyCADDSource As String
                        CopyCADDSource = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\Structures"
                        My.Computer.FileSystem.CopyDirectory(CopyCADDSource, StructureFolder, True)
                    End If
                Next N

                ' The list is emptied only after every entry has been handled. chkStructures is
                ' left Checked and enabled, unlike the other boxes, so more entries can be added
                ' and the button clicked again.
                lstFolders.Items.Clear()
            End If
        End If


        ' Survey also gets a custom .dty copy and, when a 3D seed was found, a basemap. Both
        ' targets sit in subfolders, GCS and Basemaps, that must come from the Survey template,
        ' because FileCopy does not create folders.
        If chkSurvey.CheckState = CheckState.Checked Then
            DesignSub = "Survey"
            stAddfolder = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\Survey"
            My.Computer.FileSystem.CopyDirectory(stAddfolder, DesignFolder & "\" & DesignSub, True)


            'Copy the customTTN file
            Dim sourceFile As String
            Dim destinationFile As String

            sourceFile = My.Settings.strODOTcadd & "Standards\seed\seed.dty"
            ' For PID "12345" the copy is Design\Survey\GCS\12345_Custom.dty.
            destinationFile = DesignFolder & "\" & DesignSub & "\GCS\" & stPID & "_Custom.dty"
            FileCopy(sourceFile, destinationFile)

            'Copy the baseline
            Dim sourceFile2 As String
            Dim destinationFile2 As String


            ' On the create path this is set, because CreateNewProject writes the seeds before
            ' calling here. An existing project without a matching 3D seed gets no basemap.
            If userSeedFile <> "" Then
                sourceFile2 = userSeedFile
                ' For PID "12345" the basemap is Design\Survey\Basemaps\12345_BE001.dgn.
                destinationFile2 = DesignFolder & "\" & DesignSub & "\Basemaps\" & stPID & "_BE001.dgn"
                FileCopy(sourceFile2, destinationFile2)
            End If
            chkSurvey.CheckState = CheckState.Indeterminate
            chkSurvey.Enabled = False
        End If

        ProgressBar1.PerformStep()

        ' Same copy-and-mark pattern for Traffic and then Utilities.
        If chkTraffic.CheckState = CheckState.Checked Then
            DesignSub = "Traffic"
            stAddfolder = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\Traffic"
            My.Computer.FileSystem.CopyDirectory(stAddfolder, DesignFolder & "\" & DesignSub, True)
            chkTraffic.CheckState = CheckState.Indeterminate
            chkTraffic.Enabled = False
        End If

        If chkUtilities.CheckState = CheckState.Checked Then
            DesignSub = "Utilities"
            stAddfolder = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\Utilities"
            My.Computer.FileSystem.CopyDirectory(stAddfolder, DesignFolder & "\" & DesignSub, True)
            chkUtilities.CheckState = CheckState.Indeterminate
            chkUtilities.Enabled = False
        End If

        ProgressBar1.PerformStep()

        ProgressBar1.PerformStep()

        ' The batch is optional. Without it, the sub ends after the copies.
        If My.Computer.FileSystem.FileExists(My.Settings.strODOTcadd & "Local\SetRights.bat") = True Then
            Dim stFolderName As String

            ' The same last segment that the PID was read from above.
            stFolderName = stParts(UBound(stParts))

            ' The batch receives only the project folder's own name, not its full path, for
            ' example "12345_BRIDGE" for "P:\Data\12345_BRIDGE". Process.Start does not wait, so
            ' the message below can appear while the batch is still running.
            Process.Start(My.Settings.strODOTcadd & "Local\SetRights.bat ", stFolderName)
        End If

        ' Reaching this line means no error ended the sub. Hiding the bar next is what stops
        ' btnCreate_Click from reporting an incomplete run.
        MsgBox("Process complete.")

        ProgressBar1.Visible = False
        ProgressBar1.Value = 0

    End Sub

    ''' <summary>
    ''' An existing project folder or PCF stops this before anything is made. The project gets its
    ''' folder, Design\Standards with the two seeds of the chosen GCS and its PCF, and AddFolders
    ''' then adds the checked disciplines to it.
    ''' </summary>
    Private Sub CreateNewProject()

        ' The three inputs are checked in this order, and the first empty one stops the sub with a
        ' message before anything is created. The county is checked earlier, in btnCreate_Click.
        If txtProjectData.Text = "" Then
            MsgBox("Please select the Project Data folder")
            Exit Sub
        ElseIf txtProjectPCF.Text = "" Then
            MsgBox("Please select the PCF folder")
            Exit Sub
        ElseIf txtPID.Text = "" Then
            MsgBox("Please enter the PID number")
            txtPID.Focus()
            Exit Sub
        End If

        ' checkProjectFolder always runs and sets stPIDPath. checkPCFFile runs only when that
        ' folder is new, and it sets stPCFPath. Either check returning True ends the sub with
        ' nothing written. A Yes answer in checkProjectFolder has already switched the form to Add
        ' Folders mode for that folder.
        If checkProjectFolder() = True OrElse checkPCFFile() = True Then
            Exit Sub
        End If

        Dim stPID As String
        Dim stGCS As String
        Dim stSeedFolder As String
        Dim tmp() As String

        ' The seeds take the five-character PID that AddFolders reads back from the folder name.
        stPID = Microsoft.VisualBasic.Left(txtPID.Text, 5)
        ' The standards hold one pair of seeds for each GCS, named after it with "/" written "-".
        stGCS = Replace(cmbGCS.Text, "/", "-")

        ' The project folder, for example "P:\Data\12345_BRIDGE", is made first so the copies
        ' below have a target.
        My.Computer.FileSystem.CreateDirectory(stPIDPath)
        ' The Standards template must contain a seed subfolder, because the two FileCopy calls
        ' below write into it and do not create it.
        My.Computer.FileSystem.CopyDirectory(My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Template\FolderStructure\Design\Standards", stPIDPath & "\Design\Standards", True)
        ' Done here, with the seeds: AddFolders does not copy it again.
        chkStandards.CheckState = CheckState.Indeterminate

        stSeedFolder = stPIDPath & "\Design\Standards\seed\"
        ' For GCS text "A/B" and PID "12345", this copies A-B_Seed2d.dgn from the standards seed
        ' folder to Design\Standards\seed\12345_Seed2d.dgn, the name AddFolders looks for. An
        ' "Undefined" GCS requires Undefined_Seed2d.dgn and Undefined_Seed3d.dgn in the standards.
        FileCopy(My.Settings.strODOTcadd & "Standards\seed\" & stGCS & "_Seed2d.dgn", stSeedFolder & stPID & "_Seed2d.dgn")
        FileCopy(My.Settings.strODOTcadd & "Standards\seed\" & stGCS & "_Seed3d.dgn", stSeedFolder & stPID & "_Seed3d.dgn")

        'Write the MicroStation PCF, named as checkPCFFile checked it
        tmp = Split(stPCFPath, "\")
        ' The project name is the PCF file name minus its last four characters, ".pcf", so
        ' "P:\PCF\12345_BRIDGE.pcf" gives "12345_BRIDGE". The file is written in ASCII, and the
        ' PROJECTDATA value ends with a backslash.
        My.Computer.FileSystem.WriteAllText(stPCFPath, "_USTN_PROJECTNAME = " & Microsoft.VisualBasic.Left(tmp(UBound(tmp)), Len(tmp(UBound(tmp))) - 4) & vbCrLf & _
            "_USTN_PROJECTDATA = " & stPIDPath & "\" & vbCrLf, False, System.Text.Encoding.ASCII)

        ' The same folder goes to AddFolders, which reads the PID back from its name and adds the
        ' checked disciplines. Standards is skipped there because it was set Indeterminate above.
        AddFolders(stPIDPath)

    End Sub

    ''' <summary>
    ''' Picks the folder in which checkPCFFile places the new PCF. The choice is saved like the data
    ''' root, and a failed save is ignored.
    ''' </summary>
    Private Sub btnSelectPCF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectPCF.Click
        FolderBrowserDialog1.Description = "Select MicroStation PCF File Location"
        FolderBrowserDialog1.ShowNewFolderButton = True

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            txtProjectPCF.Text = FolderBrowserDialog1.SelectedPath
            My.Settings.strProjectPCF = FolderBrowserDialog1.SelectedPath
            Try
                My.Settings.Save()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds stPIDPath from the data root, an optional county folder, the PID and an optional "_"
    ''' plus description, then reports whether that folder exists. It returns True whenever the
    ''' folder exists, whatever the user answers.
    ''' </summary>
    Private Function checkProjectFolder() As Boolean
        'Parameters: Check to see if the folder exists
        'Output: True / False

        Dim flExist As Boolean
        Dim stCounty As String

        ' Like "District Wide*" matches both district-wide entries. They use "D" plus the district
        ' number as the county folder, so district "04" gives "D04".
        If cmbCounty.Text Like "District Wide*" Then
            stCounty = "D" & cmbDistrict.Text
        Else
            stCounty = cmbCounty.Text
        End If


        flExist = False
        'Check all of the existing folders
        'prior to making the folder check to make sure it exists
        If chkCounty.Checked = True Then
            If txtDescription.Text = "" Then
                stPIDPath = txtProjectData.Text & "\" & stCounty & "\" & txtPID.Text
            Else
                stPIDPath = txtProjectData.Text & "\" & stCounty & "\" & txtPID.Text & "_" & txtDescription.Text
            End If
        Else
            If txtDescription.Text = "" Then
                stPIDPath = txtProjectData.Text & "\" & txtPID.Text
            Else
                stPIDPath = txtProjectData.Text & "\" & txtPID.Text & "_" & txtDescription.Text
            End If
        End If


        If My.Computer.FileSystem.DirectoryExists(stPIDPath) = True Then
            Dim stMsg As String
            Dim intResp As Integer
            stMsg = "Project already exists:" & vbCrLf & vbCrLf
            stMsg = stMsg & stPIDPath & vbCrLf & vbCrLf
            stMsg = stMsg & "Would you like to add Design\Discipline folders to this project?"
            ' MsgBox with vbYesNo returns vbYes or vbNo, and only Yes changes the form.
            intResp = MsgBox(stMsg, vbYesNo)
            If intResp = vbYes Then
                flExist = True
                ' Order matters: RadioModify_CheckedChanged clears txtExistPIDFolder, so the path
                ' is set after it. Setting the path raises txtExistPIDFolder_TextChanged, which
                ' marks the disciplines the project already has.
                RadioModify.Checked = True
                txtExistPIDFolder.Text = stPIDPath
            End If
            ' Both answers return True, so CreateNewProject stops and nothing is created over an
            ' existing folder.
            flExist = True
        End If

        Return flExist

    End Function

    ''' <summary>
    ''' Builds stPCFPath in the chosen PCF folder from the same parts as the project folder, then
    ''' reports whether that file exists. On a clash it clears one input.
    ''' </summary>
    Private Function checkPCFFile() As Boolean

        Dim stCounty As String
        Dim flExist As Boolean

        ' Here the district-wide prefix is "DIST", not "D": district "04" gives "DIST04", so the
        ' PCF name differs from the folder name.
        If cmbCounty.Text Like "District Wide*" Then
            stCounty = "DIST" & cmbDistrict.Text
        Else
            stCounty = cmbCounty.Text
        End If


        ' Example: folder "P:\PCF", county "DIST04", PID "12345" and description "BRIDGE" give
        ' "P:\PCF\DIST04_12345_BRIDGE.pcf". Without chkCounty the result is
        ' "P:\PCF\12345_BRIDGE.pcf".
        If chkCounty.Checked = True Then
            stPCFPath = txtProjectPCF.Text & "\" & stCounty & "_" & txtPID.Text & ".pcf"
            If txtDescription.Text <> "" Then
                stPCFPath = txtProjectPCF.Text & "\" & stCounty & "_" & txtPID.Text & "_" & txtDescription.Text & ".pcf"
            End If
        Else
            stPCFPath = txtProjectPCF.Text & "\" & txtPID.Text & ".pcf"
            If txtDescription.Text <> "" Then
                stPCFPath = txtProjectPCF.Text & "\" & txtPID.Text & "_" & txtDescription.Text & ".pcf"
            End If
        End If


        If My.Computer.FileSystem.FileExists(stPCFPath) = True Then
            Dim stMsg As String
            Dim intResp As Integer
            stMsg = "Unable to proceed. The following PCF File already exists:" & vbCrLf & vbCrLf
            stMsg = stMsg & stPCFPath & vbCrLf & vbCrLf
            stMsg = stMsg & "Review the PID Number."
            intResp = MsgBox(stMsg)
            ' Like with no special characters is an exact match. For "District Wide No PID" the
            ' PID is locked at "000000", so the description is cleared instead. Otherwise the PID
            ' is cleared, which re-runs txtPID_TextChanged and leaves GroupDesign as it was.
            If cmbCounty.Text Like "District Wide No PID" Then
                txtDescription.Text = ""
                txtDescription.Focus()
            Else
                txtPID.Text = ""
                txtPID.Focus()
            End If
            flExist = True
        End If

        Return flExist

    End Function

    ''' <summary>
    ''' Uppercases the description and tests it one character at a time against the pattern. The
    ''' first character that fails clears the box and shows the message once, and the loop then ends
    ''' because the text is now empty. e.Cancel is not set, so focus moves on with the box empty.
    ''' For example, "bridge 1" becomes "BRIDGE 1" and is cleared at the space.
    ''' </summary>
    Private Sub txtDescription_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDescription.Validating

        Dim i As Integer

        If txtDescription.Text <> "" Then
            ' Uppercasing first is what lets lower-case letters pass the A-Z range.
            txtDescription.Text = UCase(txtDescription.Text)

            Do While i < Len(txtDescription.Text)
                Dim strchar As String
                strchar = Mid(txtDescription.Text, i + 1, 1)
                If strchar Like "[A-Z0-9-_.]" Then
                Else
                    txtDescription.Text = ""
                    MsgBox("Only Alphanumeric characters, a Dash, an Underscore, or a decinal point may be used")
                End If
                i = i + 1
            Loop
        End If

    End Sub

    ''' <summary>
    ''' Create mode shows GroupCreate and stacks GroupDesign below it with a 6-pixel gap. It puts
    ''' the hidden GroupStructures, the bar and the button together on the row under GroupDesign.
    ''' Example: GroupCreate at Y 81 with height 100 and GroupDesign with height 200 give
    ''' GroupDesign at 187 and that row at 393.
    ''' </summary>
    Private Sub RadioCreate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioCreate.CheckedChanged
        If RadioCreate.Checked = True Then

            GroupCreate.Visible = True
            GroupModify.Visible = False

            Dim DesignPosition As Integer
            DesignPosition = GroupCreate.Location.Y + GroupCreate.Size.Height + 6
            ' GroupDesign stays disabled until txtPID_TextChanged sees a numeric PID of at least
            ' five characters.
            GroupDesign.Enabled = False
            GroupDesign.Location = New System.Drawing.Point(12, DesignPosition)

            DesignPosition = GroupDesign.Location.Y + GroupDesign.Size.Height + 6
            GroupStructures.Location = New System.Drawing.Point(12, DesignPosition)
            GroupStructures.Enabled = False
            GroupStructures.Visible = False

            ProgressBar1.Location = New System.Drawing.Point(12, DesignPosition)
            btnCreate.Text = "Create New Project"
            btnCreate.Location = New System.Drawing.Point(ProgressBar1.Size.Width + 12, DesignPosition)

            ' Clearing the PID and description stops a name from an earlier run from being reused.
            txtPID.Text = ""
            txtPID.Text = ""
            txtDescription.Text = ""


            ' chkAll is reset first: if it was checked, its handler's off branch applies its own
            ' defaults, and the lines below then set the final state for this mode.
            chkAll.CheckState = CheckState.Unchecked

            chkAerial.CheckState = CheckState.Unchecked
            chkAerial.Enabled = True

            chkDrainage.CheckState = CheckState.Unchecked
            chkDrainage.Enabled = True

            ' Geopak and Survey start checked but enabled. A GCS change through
            ' cmbGCS_SelectedIndexChanged then locks them checked.
            chkGeopak.CheckState = CheckState.Checked
            chkGeopak.Enabled = True

            ' Geotechnical, Roadway and Standards start checked and disabled, so the user cannot
            ' uncheck them in this mode.
            chkGeotechnical.CheckState = CheckState.Checked
            chkGeotechnical.Enabled = False

            chkLandscape.CheckState = CheckState.Unchecked
            chkLandscape.Enabled = True

            chkLighting.CheckState = CheckState.Unchecked
            chkLighting.Enabled = True

            chkMOT.CheckState = CheckState.Unchecked
            chkMOT.Enabled = True

            chkRW.CheckState = CheckState.Unchecked
            chkRW.Enabled = True

            chkSignals.CheckState = CheckState.Unchecked
            chkSignals.Enabled = True

            ' If Structures was checked, unchecking it raises chkStructures_CheckedChanged, which
            ' moves the bar and button back under GroupDesign.
            chkStructures.CheckState = CheckState.Unchecked
            chkStructures.Enabled = True

            chkSurvey.CheckState = CheckState.Checked
            chkSurvey.Enabled = True

            chkTraffic.CheckState = CheckState.Unchecked
            chkTraffic.Enabled = True

            chkUtilities.CheckState = CheckState.Unchecked
            chkUtilities.Enabled = True

            chkRoadway.CheckState = CheckState.Checked
            chkRoadway.Enabled = False

            chkStandards.CheckState = CheckState.Checked
            chkStandards.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Add Folders mode hides GroupCreate and stacks the other controls under GroupModify. Every
    ''' discipline box is set unchecked and enabled until a folder is chosen.
    ''' </summary>
    Private Sub RadioModify_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioModify.CheckedChanged
        If RadioModify.Checked = True Then

            GroupCreate.Visible = False
            ' If the path held text, clearing it raises txtExistPIDFolder_TextChanged, which
            ' enables GroupDesign. The disable below comes after it, so the group stays off until
            ' a folder is picked.
            txtExistPIDFolder.Text = ""

            Dim DesignPosition As Integer

            DesignPosition = GroupModify.Location.Y + GroupModify.Size.Height + 6
            GroupDesign.Location = New System.Drawing.Point(12, DesignPosition)
            GroupDesign.Enabled = False

            ' GroupStructures, the bar and the button share the row under GroupDesign, as in
            ' create mode.
            GroupStructures.Location = New System.Drawing.Point(12, DesignPosition + GroupDesign.Size.Height + 6)
            GroupStructures.Enabled = False
            GroupStructures.Visible = False

            ProgressBar1.Location = New System.Drawing.Point(12, DesignPosition + GroupDesign.Size.Height + 6)

            btnCreate.Text = "Create Folders"
            btnCreate.Location = New System.Drawing.Point(ProgressBar1.Size.Width + 12, DesignPosition + GroupDesign.Size.Height + 6)


            GroupModify.Visible = True

            ' As in create mode, chkAll is reset before the individual boxes, so the states set
            ' below are final.
            chkAll.CheckState = CheckState.Unchecked

            chkAerial.CheckState = CheckState.Unchecked
            chkAerial.Enabled = True

            chkDrainage.CheckState = CheckState.Unchecked
            chkDrainage.Enabled = True

            chkGeopak.CheckState = CheckState.Unchecked
            chkGeopak.Enabled = True

            chkGeotechnical.CheckState = CheckState.Unchecked
            chkGeotechnical.Enabled = True

            chkLandscape.CheckState = CheckState.Unchecked
            chkLandscape.Enabled = True

            chkLighting.CheckState = CheckState.Unchecked
            chkLighting.Enabled = True

            chkMOT.CheckState = CheckState.Unchecked
            chkMOT.Enabled = True

            chkRW.CheckState = CheckState.Unchecked
            chkRW.Enabled = True

            chkSignals.CheckState = CheckState.Unchecked
            chkSignals.Enabled = True

            chkStructures.CheckState = CheckState.Unchecked
            chkStructures.Enabled = True

            chkSurvey.CheckState = CheckState.Unchecked
            chkSurvey.Enabled = True

            chkTraffic.CheckState = CheckState.Unchecked
            chkTraffic.Enabled = True

            chkUtilities.CheckState = CheckState.Unchecked
            chkUtilities.Enabled = True

            chkRoadway.CheckState = CheckState.Unchecked
            chkRoadway.Enabled = True

            chkStandards.CheckState = CheckState.Unchecked
            chkStandards.Enabled = True

        End If
    End Sub


    ''' <summary>
    ''' This runs on every GCS change, including the one made by frmNewProject_Load and those made by
    ''' cmbCounty_SelectedIndexChanged. Survey and Geopak end up checked and disabled.
    ''' </summary>
    Private Sub cmbGCS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGCS.SelectedIndexChanged
        chkSurvey.Enabled = False
        chkSurvey.Checked = True

        chkGeopak.Enabled = False
        ' Setting Checked to True makes CheckState Checked, so AddFolders copies Geopak and Survey
        ' unless a later step changes these boxes.
        chkGeopak.Checked = True


    End Sub

    ''' <summary>
    ''' Picks an existing project folder, opening the dialog in the saved data root when it exists.
    ''' The box is cleared first, which resets the discipline boxes through
    ''' txtExistPIDFolder_TextChanged.
    ''' </summary>
    Private Sub btnSelectExist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectExist.Click
        txtExistPIDFolder.Text = ""

        FolderBrowserDialog1.Description = "Select the Project PID Folder"
        FolderBrowserDialog1.ShowNewFolderButton = False

        If My.Settings.strProjectData <> "" Then
            If My.Computer.FileSystem.DirectoryExists(My.Settings.strProjectData) Then
                FolderBrowserDialog1.SelectedPath = My.Settings.strProjectData
            End If
        End If

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            ' Setting the path raises txtExistPIDFolder_TextChanged, which marks the disciplines
            ' already present. On Cancel the box stays empty.
            txtExistPIDFolder.Text = FolderBrowserDialog1.SelectedPath
        End If


    End Sub

    Private Sub txtExistPIDFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExistPIDFolder.TextChanged
        'This sub will check to see which folders exist
        'Based on this information the design folders checkboxes will disabled

        GroupDesign.Enabled = True

        ' Every discipline gets the same test. A folder already under Design is set Indeterminate
        ' and disabled, so AddFolders and chkAll leave it alone, and a missing one is unchecked
        ' and enabled. The handler runs on every text change, so typing a path re-tests on each
        ' character. Structures is not tested here.
        If My.Computer.FileSystem.DirectoryExists(txtExistPIDFolder.Text & "\Design\Aerial") = True Then
            chkAerial.CheckState = CheckState.Indeterminate
            chkAerial.Enabled = False
        Else
            ' Checked = False sets CheckState to Unchecked, which also clears an Indeterminate
            ' left by an earlier folder.
            chkAerial.Checked = False
            chkAerial.Enabled = True
        End If

        If My.Computer.FileSystem.DirectoryExists(txtExistPIDFolder.Text & "\Design\Drainage") = True Then
            chkDrainage.CheckState = CheckState.Indeterminate
            chkDrainage.Enabled = False
        Else
            chkDrainage.Checked = False
            chkDrainage.Enabled = True
        End If

        If My.Computer.FileSystem.DirectoryExists(txtExistPIDFolder.Text & "\Design\Geopak") = True Then
            chkGeopak.CheckState = CheckState.Indeterminate
            chkGeopak.Enabled = False
        Else
            chkGeopak.Checked = False
            chkGeopak.Enabled = True
        End If

        If My.Computer.FileSystem.DirectoryExists(txtExistPIDFolder.Text & "\Design\Geotechnical") = True Then
            chkGeotechnical.CheckState = CheckState.Indeterminate
            chkGeotechnical.Enabled = False
        Else
            chkGeotechnical.Checked = False
            chkGeotechnical.Enabled = True
        End If

        If My.Computer.FileSystem.DirectoryExists(txtExistPIDFolder.Text & "\Design\Landscape") = True Then
            chkLandscape.CheckState = CheckState.Indeterminate
            chkLandscape.Enabled = False
        Else
            chkLandscape.Checked = False
            chkLandscape.Enabled = True
        End If

        If My.Computer.FileSystem.DirectoryExists(txtExistPIDFolder.Text & "\Design\Lighting") = True Then
            chkLighting.CheckState = CheckState.Indeterminate
            chkLighting.Enabled = False
        Else
            chkLighting.Checked = False
            chkLighting.Enabled = True
        End If

        If My.Computer.FileSystem.DirectoryExists(txtExistPIDFolder.Text & "\Design\MOT") = True Then
            chkMOT.CheckState = CheckState.Indeterminate
            chkMOT.Enabled = False
        Else
            chkMOT.Checked = False
            chkMOT.Enabled = True
        End If

        If My.Computer.FileSystem.DirectoryExists(txtExistPIDFolder.Text & "\Design\Roadway") = True Then
            chkRoadway.CheckState = CheckState.Indeterminate
            chkRoadway.Enabled = False
        Else
            chkRoadway.Checked = False
            chkRoadway.Enabled = True
        End If

        If My.Computer.FileSystem.DirectoryExists(txtExistPIDFolder.Text & "\Design\RW") = True Then
            chkRW.CheckState = CheckState.Indeterminate
            chkRW.Enabled = False
        Else
            chkRW.Checked = False
            chkRW.Enabled = True
        End If

        If My.Computer.FileSystem.DirectoryExists(txtExistPIDFolder.Text & "\Design\Signals") = True Then
            chkSignals.CheckState = CheckState.Indeterminate
            chkSignals.Enabled = False
        Else
            chkSignals.Checked = False
            chkSignals.Enabled = True
        End If

        If My.Computer.FileSystem.DirectoryExists(txtExistPIDFolder.Text & "\Design\Standards") = True Then
            chkStandards.CheckState = CheckState.Indeterminate
            chkStandards.Enabled = False
        Else
            chkStandards.Checked = False
            chkStandards.Enabled = True
        End If

        If My.Computer.FileSystem.DirectoryExists(txtExistPIDFolder.Text & "\Design\Survey") = True Then
            chkSurvey.CheckState = CheckState.Indeterminate
            chkSurvey.Enabled = False
        Else
            chkSurvey.Checked = False
            chkSurvey.Enabled = True
        End If

        If My.Computer.FileSystem.DirectoryExists(txtExistPIDFolder.Text & "\Design\Traffic") = True Then
            chkTraffic.CheckState = CheckState.Indeterminate
            chkTraffic.Enabled = False
        Else
            chkTraffic.Checked = False
            chkTraffic.Enabled = True
        End If

        If My.Computer.FileSystem.DirectoryExists(txtExistPIDFolder.Text & "\Design\Utilities") = True Then
            chkUtilities.CheckState = CheckState.Indeterminate
            chkUtilities.Enabled = False
        Else
            chkUtilities.Checked = False
            chkUtilities.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Adds one structure name to lstFolders, built from the Bridges tab inputs or from the wall
    ''' code, and refuses a duplicate. AddFolders later makes one folder per entry.
    ''' </summary>
    Private Sub btnAddBridge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBridge.Click

        Dim strAdd As String
        Dim stCounty As String
        Dim stCode As String


        ' The tab is identified by its Name, and any other tab is treated as the wall tab.
        If TabControl1.SelectedTab.Name = "Bridges" Then

            If txtRoute.Text = "" Then
                MsgBox("Enter the Route Number")
                txtRoute.Focus()
                Exit Sub
            ElseIf txtSLM.Text = "" Then
                MsgBox("Enter the SLM Number")
                txtSLM.Focus()
                Exit Sub
            ElseIf cmbCounty3.Text = "" Then
                MsgBox("Please select a county")
                Exit Sub
            End If

            ' Only the first letter of the chosen text is kept, and an empty or unlisted choice
            ' falls back to "L".
            Select Case cmbCode.Text
                Case Is = "L (Left)"
                    stCode = "L"
                Case Is = "R (Right)"
                    stCode = "R"
                Case Is = "C (Center)"
                    stCode = "C"
                Case Is = "P (Ramp)"
                    stCode = "P"
                Case Else
                    stCode = "L"
            End Select


            ' cmbCounty3's list holds only "District Wide", which is matched exactly here and, as
            ' in checkProjectFolder, becomes "D" plus the district number.
            If cmbCounty3.Text = "District Wide" Then
                stCounty = "D" & cmbDistrict2.Text
            Else
                stCounty = cmbCounty3.Text
            End If

            ' Example: county "D04", route "76", SLM "12.34" and code "L" give "D0476_12.34L".
            ' Route and SLM are used exactly as typed.
            strAdd = stCounty & txtRoute.Text & "_" & txtSLM.Text & stCode


        Else

            If txtWallName.Text = "" Then
                MsgBox("Enter the 3-Character Wall Code")
                txtWallName.Focus()
                Exit Sub
            End If

            ' Example: code "AB1" gives "Wall_AB1".
            strAdd = "Wall_" & txtWallName.Text

        End If

        Dim N As Integer
        Dim stComp As String
        Dim flMatch As Boolean

        N = 1
        If lstFolders.Items.Count > 0 Then
            Do While N <= lstFolders.Items.Count

                stComp = lstFolders.Items(N - 1)

                ' strAdd is the Like pattern, so an entry matches when it equals strAdd, as long
                ' as strAdd contains none of Like's special characters such as "?", "*", "#" or
                ' "[".
                If stComp Like strAdd Then
                    flMatch = True
                    Exit Do
                Else
                    flMatch = False
                End If

                N = N + 1

            Loop
        End If

        ' flMatch starts False, so an empty list always takes the Add branch.
        If flMatch = False Then
            lstFolders.Items.Add(strAdd)
        Else
            MsgBox("An entry matching this one is already included in the list")
        End If

    End Sub

    ''' <summary>
    ''' Removes the selected entry. With an empty list, nothing happens and no message is shown.
    ''' </summary>
    Private Sub btnClearBridge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearBridge.Click

        'Exit the sub if the listbox is empty
        If lstFolders.Items.Count > 0 Then
            If lstFolders.SelectedItem Is Nothing Then
                MsgBox("Select item to remove from the list")
                Exit Sub
            Else
                ' Items.Remove takes out the first item equal to the selection. btnAddBridge_Click
                ' refuses duplicates, so that item is the selected one.
                lstFolders.Items.Remove(lstFolders.SelectedItem)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows or hides GroupStructures and moves the bar and button below whichever group is now
    ''' last. Both modes run identical code, which relies on the position the radio handlers gave
    ''' GroupStructures.
    ''' </summary>
    Private Sub chkStructures_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStructures.CheckedChanged

        Dim StructRadioPosition As Integer

        If RadioCreate.Checked = True Then

            If chkStructures.Checked = True Then
                GroupStructures.Enabled = True
                GroupStructures.Visible = True
                StructRadioPosition = GroupStructures.Location.Y + GroupStructures.Size.Height + 6

                ProgressBar1.Location = New System.Drawing.Point(12, StructRadioPosition)
                btnCreate.Location = New System.Drawing.Point(ProgressBar1.Size.Width + 12, StructRadioPosition)

            Else
                GroupStructures.Enabled = False
                GroupStructures.Visible = False
                StructRadioPosition = GroupDesign.Location.Y + GroupDesign.Size.Height + 6

                ProgressBar1.Location = New System.Drawing.Point(12, StructRadioPosition)
                btnCreate.Location = New System.Drawing.Point(ProgressBar1.Size.Width + 12, StructRadioPosition)


            End If
        Else
            If chkStructures.Checked = True Then
                GroupStructures.Enabled = True
                GroupStructures.Visible = True
                StructRadioPosition = GroupStructures.Location.Y + GroupStructures.Size.Height + 6

                ProgressBar1.Location = New System.Drawing.Point(12, StructRadioPosition)
                btnCreate.Location = New System.Drawing.Point(ProgressBar1.Size.Width + 12, StructRadioPosition)

            Else
                GroupStructures.Enabled = False
                GroupStructures.Visible = False
                StructRadioPosition = GroupDesign.Location.Y + GroupDesign.Size.Height + 6

                ProgressBar1.Location = New System.Drawing.Point(12, StructRadioPosition)
                btnCreate.Location = New System.Drawing.Point(ProgressBar1.Size.Width + 12, StructRadioPosition)


            End If
        End If


    End Sub

    ''' <summary>
    ''' Reacts to a county choice: it re-enables the PID and chkCounty, drops the "000000"
    ''' placeholder, and picks the GCS. The GCS change locks Survey and Geopak through
    ''' cmbGCS_SelectedIndexChanged.
    ''' </summary>
    Private Sub cmbCounty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmbCounty.SelectedIndexChanged
        txtPID.Enabled = True
        chkCounty.Enabled = True
        ' The "000000" placed by "District Wide No PID" or chkNOPID is removed when another county
        ' is chosen.
        If txtPID.Text = "000000" Then
            txtPID.Text = ""
        End If

        Select Case cmbCounty.SelectedItem
            Case Is = "District Wide"
                ' An "Undefined" GCS makes CreateNewProject look for Undefined_Seed2d.dgn and
                ' Undefined_Seed3d.dgn in the standards.
                cmbGCS.SelectedItem = "Undefined"
            Case Is = "District Wide No PID"
                cmbGCS.SelectedItem = "Undefined"
                ' Six zeros pass txtPID_TextChanged's length and numeric tests, so GroupDesign is
                ' enabled. AddFolders later reads "00000" from the folder name.
                txtPID.Text = "000000"
                txtPID.Enabled = False
            Case Else
                ' The county codes in this list select one GCS item, and every other county
                ' selects the other. The codes and both GCS strings must match the cmbCounty
                ' entries and cmbGCS items exactly.
                If cmbCounty.SelectedItem = "ALL" Or cmbCounty.SelectedItem = "ASD" Or _
                   cmbCounty.SelectedItem = "ATB" Or cmbCounty.SelectedItem = "AUG" Or _
                   cmbCounty.SelectedItem = "CAR" Or cmbCounty.SelectedItem = "CRA" Or _
                   cmbCounty.SelectedItem = "COL" Or cmbCounty.SelectedItem = "COS" Or _
                   cmbCounty.SelectedItem = "CUY" Or cmbCounty.SelectedItem = "DEF" Or _
                   cmbCounty.SelectedItem = "DEL" Or cmbCounty.SelectedItem = "ERI" Or _
                   cmbCounty.SelectedItem = "FUL" Or cmbCounty.SelectedItem = "GEA" Or _
                   cmbCounty.SelectedItem = "HAN" Or cmbCounty.SelectedItem = "HAR" Or _
                   cmbCounty.SelectedItem = "HAS" Or cmbCounty.SelectedItem = "HEN" Or _
                   cmbCounty.SelectedItem = "HUR" Or cmbCounty.SelectedItem = "HOL" Or _
                   cmbCounty.SelectedItem = "JEF" Or cmbCounty.SelectedItem = "KNO" Or _
                   cmbCounty.SelectedItem = "LAK" Or cmbCounty.SelectedItem = "LOG" Or _
                   cmbCounty.SelectedItem = "LOR" Or cmbCounty.SelectedItem = "LUC" Or _
                   cmbCounty.SelectedItem = "MAH" Or cmbCounty.SelectedItem = "MAR" Or _
                   cmbCounty.SelectedItem = "MED" Or cmbCounty.SelectedItem = "MER" Or _
                   cmbCounty.SelectedItem = "MRW" Or cmbCounty.SelectedItem = "OTT" Or _
                   cmbCounty.SelectedItem = "PAU" Or cmbCounty.SelectedItem = "PUT" Or _
                   cmbCounty.SelectedItem = "POR" Or cmbCounty.SelectedItem = "RIC" Or _
                   cmbCounty.SelectedItem = "SAN" Or cmbCounty.SelectedItem = "SEN" Or _
                   cmbCounty.SelectedItem = "SHE" Or cmbCounty.SelectedItem = "STA" Or _
                   cmbCounty.SelectedItem = "SUM" Or cmbCounty.SelectedItem = "TRU" Or _
                   cmbCounty.SelectedItem = "TUS" Or cmbCounty.SelectedItem = "UNI" Or _
                   cmbCounty.SelectedItem = "VAN" Or cmbCounty.SelectedItem = "WAY" Or _
                   cmbCounty.SelectedItem = "WIL" Or cmbCounty.SelectedItem = "WOO" Or _
                   cmbCounty.SelectedItem = "WYA" Then
                    cmbGCS.SelectedItem = "OH83/2011-NF"
                Else
                    cmbGCS.SelectedItem = "OH83/2011-SF"
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Refills cmbCounty with the counties of the chosen district, each list ending with the two
    ''' district-wide entries, and selects the first. Text that matches no case leaves the list as
    ''' it was.
    ''' </summary>
    Private Sub cmbDistrict_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDistrict.SelectedIndexChanged

        If cmbDistrict.Text = "01" Then

            cmbCounty.Items.Clear()

            cmbCounty.Items.Add("ALL")
            cmbCounty.Items.Add("DEF")
            cmbCounty.Items.Add("HAN")
            cmbCounty.Items.Add("HAR")
            cmbCounty.Items.Add("PAU")
            cmbCounty.Items.Add("PUT")
            cmbCounty.Items.Add("VAN")
            cmbCounty.Items.Add("WYA")
            cmbCounty.Items.Add("District Wide")
            cmbCounty.Items.Add("District Wide No PID")

            ' Selecting index 0 raises cmbCounty_SelectedIndexChanged, which sets the GCS for that
            ' county.
            cmbCounty.SelectedIndex = 0

        ElseIf cmbDistrict.Text = "02" Then

            cmbCounty.Items.Clear()

            cmbCounty.Items.Add("FUL")
            cmbCounty.Items.Add("HEN")
            cmbCounty.Items.Add("LUC")
            cmbCounty.Items.Add("OTT")
            cmbCounty.Items.Add("SAN")
            cmbCounty.Items.Add("SEN")
            cmbCounty.Items.Add("WIL")
            cmbCounty.Items.Add("WOO")
            cmbCounty.Items.Add("District Wide")
            cmbCounty.Items.Add("District Wide No PID")

            cmbCounty.SelectedIndex = 0

        ElseIf cmbDistrict.Text = "03" Then

            cmbCounty.Items.Clear()

            cmbCounty.Items.Add("ASD")
            cmbCounty.Items.Add("CRA")
            cmbCounty.Items.Add("ERI")
            cmbCounty.Items.Add("HUR")
            cmbCounty.Items.Add("LOR")
            cmbCounty.Items.Add("MED")
            cmbCounty.Items.Add("RIC")
            cmbCounty.Items.Add("WAY")
            cmbCounty.Items.Add("District Wide")
            cmbCounty.Items.Add("District Wide No PID")

            cmbCounty.SelectedIndex = 0

        ElseIf cmbDistrict.Text = "04" Then

            cmbCounty.Items.Clear()

            cmbCounty.Items.Add("ATB")
            cmbCounty.Items.Add("MAH")
            cmbCounty.Items.Add("POR")
            cmbCounty.Items.Add("STA")
            cmbCounty.Items.Add("SUM")
            cmbCounty.Items.Add("TRU")
            cmbCounty.Items.Add("District Wide")
            cmbCounty.Items.Add("District Wide No PID")

            cmbCounty.SelectedIndex = 0

        ElseIf cmbDistrict.Text = "05" Then

            cmbCounty.Items.Clear()

            cmbCounty.Items.Add("COS")
            cmbCounty.Items.Add("FAI")
            cmbCounty.Items.Add("GUE")
            cmbCounty.Items.Add("KNO")
            cmbCounty.Items.Add("LIC")
            cmbCounty.Items.Add("MUS")
            cmbCounty.Items.Add("PER")
            cmbCounty.Items.Add("District Wide")
            cmbCounty.Items.Add("District Wide No PID")

            cmbCounty.SelectedIndex = 0

        ElseIf cmbDistrict.Text = "06" Then

            cmbCounty.Items.Clear()

            cmbCounty.Items.Add("DEL")
            cmbCounty.Items.Add("FAY")
            cmbCounty.Items.Add("FRA")
            cmbCounty.Items.Add("MAD")
            cmbCounty.Items.Add("MAR")
            cmbCounty.Items.Add("MRW")
            cmbCounty.Items.Add("PIC")
            cmbCounty.Items.Add("UNI")
            cmbCounty.Items.Add("District Wide")
            cmbCounty.Items.Add("District Wide No PID")

            cmbCounty.SelectedIndex = 0

        ElseIf cmbDistrict.Text = "07" Then

            cmbCounty.Items.Clear()

            cmbCounty.Items.Add("AUG")
            cmbCounty.Items.Add("CHP")
            cmbCounty.Items.Add("CLA")
            cmbCounty.Items.Add("DAR")
            cmbCounty.Items.Add("LOG")
            cmbCounty.Items.Add("MER")
            cmbCounty.Items.Add("MIA")
            cmbCounty.Items.Add("MOT")
            cmbCounty.Items.Add("SHE")
            cmbCounty.Items.Add("District Wide")
            cmbCounty.Items.Add("District Wide No PID")

            cmbCounty.SelectedIndex = 0

        ElseIf cmbDistrict.Text = "08" Then

            cmbCounty.Items.Clear()

            cmbCounty.Items.Add("BUT")
            cmbCounty.Items.Add("CLE")
            cmbCounty.Items.Add("CLI")
            cmbCounty.Items.Add("GRE")
            cmbCounty.Items.Add("HAM")
            cmbCounty.Items.Add("PRE")
            cmbCounty.Items.Add("WAR")
            cmbCounty.Items.Add("District Wide")
            cmbCounty.Items.Add("District Wide No PID")

            cmbCounty.SelectedIndex = 0

        ElseIf cmbDistrict.Text = "09" Then

            cmbCounty.Items.Clear()

            cmbCounty.Items.Add("ADA")
            cmbCounty.Items.Add("BRO")
            cmbCounty.Items.Add("HIG")
            cmbCounty.Items.Add("JAC")
            cmbCounty.Items.Add("LAW")
            cmbCounty.Items.Add("PIK")
            cmbCounty.Items.Add("ROS")
            cmbCounty.Items.Add("SCI")
            cmbCounty.Items.Add("District Wide")
            cmbCounty.Items.Add("District Wide No PID")

            cmbCounty.SelectedIndex = 0

        ElseIf cmbDistrict.Text = "10" Then

            cmbCounty.Items.Clear()

            cmbCounty.Items.Add("ATH")
            cmbCounty.Items.Add("GAL")
            cmbCounty.Items.Add("HOC")
            cmbCounty.Items.Add("MEG")
            cmbCounty.Items.Add("MOE")
            cmbCounty.Items.Add("MRG")
            cmbCounty.Items.Add("NOB")
            cmbCounty.Items.Add("VIN")
            cmbCounty.Items.Add("WAS")
            cmbCounty.Items.Add("District Wide")
            cmbCounty.Items.Add("District Wide No PID")

            cmbCounty.SelectedIndex = 0

        ElseIf cmbDistrict.Text = "11" Then

            cmbCounty.Items.Clear()

            cmbCounty.Items.Add("BEL")
            cmbCounty.Items.Add("CAR")
            cmbCounty.Items.Add("COL")
            cmbCounty.Items.Add("JEF")
            cmbCounty.Items.Add("HAS")
            cmbCounty.Items.Add("HOL")
            cmbCounty.Items.Add("TUS")
            cmbCounty.Items.Add("District Wide")
            cmbCounty.Items.Add("District Wide No PID")

            cmbCounty.SelectedIndex = 0

        ElseIf cmbDistrict.Text = "12" Then

            cmbCounty.Items.Clear()

            cmbCounty.Items.Add("CUY")
            cmbCounty.Items.Add("LAK")
            cmbCounty.Items.Add("GEA")
            cmbCounty.Items.Add("District Wide")
            cmbCounty.Items.Add("District Wide No PID")
            ' District "12" has a shorter list, but it ends with the same two district-wide
            ' entries and the same first selection.
            cmbCounty.SelectedIndex = 0

        End If

    End Sub

    ''' <summary>
    ''' Validation waits until five characters are typed. Shorter text, including an emptied box,
    ''' leaves GroupDesign as it is. IsNumeric also accepts a decimal point or sign, so "12.34"
    ''' passes.
    ''' </summary>
    Private Sub txtPID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPID.TextChanged
        If txtPID.TextLength < 5 Then
            Exit Sub
        End If
        If txtPID.Text <> "" Then
            If Not IsNumeric(txtPID.Text) Then
                ' Clearing the text re-enters this handler, which returns at the length test.
                txtPID.Text = ""
                MsgBox("PID Numbers must be numeric")
                txtPID.Focus()
                Exit Sub
            End If
            GroupDesign.Enabled = True
        Else
            GroupDesign.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The on branch checks every box not marked Indeterminate. The off branch restores the
    ''' create-mode defaults.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        If chkAll.Checked = True Then
            chkAll.Text = "All Off"

            ' An Indeterminate box is left as it is. Folders marked as existing therefore stay
            ' marked, and AddFolders still skips them because it only acts on CheckState.Checked.
            If chkAerial.CheckState <> CheckState.Indeterminate Then chkAerial.Checked = True
            If chkDrainage.CheckState <> CheckState.Indeterminate Then chkDrainage.Checked = True
            If chkGeopak.CheckState <> CheckState.Indeterminate Then chkGeopak.Checked = True
            If chkGeotechnical.CheckState <> CheckState.Indeterminate Then chkGeotechnical.Checked = True
            If chkLandscape.CheckState <> CheckState.Indeterminate Then chkLandscape.Checked = True
            If chkLighting.CheckState <> CheckState.Indeterminate Then chkLighting.Checked = True
            If chkMOT.CheckState <> CheckState.Indeterminate Then chkMOT.Checked = True
            If chkRoadway.CheckState <> CheckState.Indeterminate Then chkRoadway.Checked = True
            If chkRW.CheckState <> CheckState.Indeterminate Then chkRW.Checked = True
            If chkSignals.CheckState <> CheckState.Indeterminate Then chkSignals.Checked = True
            If chkStandards.CheckState <> CheckState.Indeterminate Then chkStandards.Checked = True
            ' Checking Structures here raises chkStructures_CheckedChanged, which shows
            ' GroupStructures and moves the bar and button under it.
            If chkStructures.CheckState <> CheckState.Indeterminate Then chkStructures.Checked = True
            If chkSurvey.CheckState <> CheckState.Indeterminate Then chkSurvey.Checked = True
            If chkTraffic.CheckState <> CheckState.Indeterminate Then chkTraffic.Checked = True
            If chkUtilities.CheckState <> CheckState.Indeterminate Then chkUtilities.Checked = True
        Else
            chkAll.Text = "All On"
            chkAerial.Checked = False
            chkDrainage.Checked = False
            ' A disabled Geopak or Survey box was locked by cmbGCS_SelectedIndexChanged, so it is
            ' kept checked, while an enabled one is cleared.
            If chkGeopak.Enabled = True Then
                chkGeopak.Checked = False
            Else
                chkGeopak.Checked = True
            End If
            ' Geotechnical, Roadway and Standards go back to checked, the state
            ' RadioCreate_CheckedChanged gives them.
            chkGeotechnical.Checked = True
            chkLandscape.Checked = False
            chkLighting.Checked = False
            chkMOT.Checked = False
            chkRoadway.Checked = True
            chkRW.Checked = False
            chkSignals.Checked = False
            chkStandards.Checked = True
            chkStructures.Checked = False
            If chkSurvey.Enabled = True Then
                chkSurvey.Checked = False
            Else
                chkSurvey.Checked = True
            End If
            chkTraffic.Checked = False
            chkUtilities.Checked = False
        End If

    End Sub

    Private Sub InstructionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstructionsToolStripMenuItem.Click
        Dim strFile As String = My.Settings.strODOTcadd & "Standards\NORVERIO\ProjectTools\Documentation\SolsaTra.pdf"
        Dim p As New Process
        p.StartInfo.FileName = strFile
        ' A failure to start, such as a missing file, sets Err instead of raising, and the test
        ' below turns it into a message.
        On Error Resume Next
        p.Start()
        If Err.Number <> 0 Then
            MsgBox("Help file not found.")
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Shows the AboutBox1 default instance without blocking this form and brings it to the
        ' front. A second click reuses the same instance.
        AboutBox1.Visible = True
        AboutBox1.Activate()
    End Sub

    Private Sub CreateNewProjectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateNewProjectToolStripMenuItem.Click
        RadioModify.Checked = True
    End Sub

    Private Sub AddFoldersToExistingProjectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFoldersToExistingProjectToolStripMenuItem.Click
        ' RadioModify_CheckedChanged runs only when the check changes, so choosing this while Add
        ' Folders is already selected resets nothing.
        RadioModify.Checked = True
    End Sub

    ''' <summary>
    ''' Uses the same name test as getODOTcadd: only a folder whose last segment is ODOTcadd, in any
    ''' letter case, is saved.
    ''' </summary>
    Private Sub btnSelectODOTcadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectODOTcadd.Click
        ' The box is cleared first, so after a wrong pick it stays empty while My.Settings keeps
        ' the earlier path.
        txtODOTcadd.Text = ""

        FolderBrowserDialog1.Description = "Select the ODOTcadd folder containing the NORVERIO CADD Standards"
        FolderBrowserDialog1.ShowNewFolderButton = False

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

            Dim tmp() As String
            Dim stFold As String
            tmp = Split(Replace(FolderBrowserDialog1.SelectedPath, "/", "\"), "\")
            stFold = UCase(tmp(UBound(tmp)))
            If stFold <> "ODOTCADD" Then
                Dim stMsg As String
                stMsg = "You selected the following folder: " & vbCrLf
                stMsg = stMsg & FolderBrowserDialog1.SelectedPath & " " & vbCrLf
                stMsg = stMsg & "Please select the ODOTcadd folder."
                MsgBox(stMsg)
            Else
                My.Settings.strODOTcadd = FolderBrowserDialog1.SelectedPath & "\"
                Try
                    My.Settings.Save()
                    txtODOTcadd.Text = FolderBrowserDialog1.SelectedPath & "\"
                Catch ex As Exception
                End Try
            End If
        Else
            ' Cancel closes the form even when a valid path is already saved.
            MsgBox("The ODOTcadd folder location must be specified before using this application")
            Me.Close()
        End If

    End Sub


    ''' <summary>
    ''' Fills cmbCounty3 for the Bridges tab in the same way, but each list has only the single
    ''' "District Wide" entry.
    ''' </summary>
    Private Sub cmbDistrict2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDistrict2.SelectedIndexChanged

        If cmbDistrict2.Text = "01" Then

            cmbCounty3.Items.Clear()

            cmbCounty3.Items.Add("ALL")
            cmbCounty3.Items.Add("DEF")
            cmbCounty3.Items.Add("HAN")
            cmbCounty3.Items.Add("HAR")
            cmbCounty3.Items.Add("PAU")
            cmbCounty3.Items.Add("PUT")
            cmbCounty3.Items.Add("VAN")
            cmbCounty3.Items.Add("WYA")
            cmbCounty3.Items.Add("District Wide")

            ' Selecting the first entry gives cmbCounty3 a non-empty Text, which
            ' btnAddBridge_Click requires.
            cmbCounty3.SelectedIndex = 0

        ElseIf cmbDistrict2.Text = "02" Then

            cmbCounty3.Items.Clear()

            cmbCounty3.Items.Add("FUL")
            cmbCounty3.Items.Add("HEN")
            cmbCounty3.Items.Add("LUC")
            cmbCounty3.Items.Add("OTT")
            cmbCounty3.Items.Add("SAN")
            cmbCounty3.Items.Add("SEN")
            cmbCounty3.Items.Add("WIL")
            cmbCounty3.Items.Add("WOO")
            cmbCounty3.Items.Add("District Wide")

            cmbCounty3.SelectedIndex = 0

        ElseIf cmbDistrict2.Text = "03" Then

            cmbCounty3.Items.Clear()

            cmbCounty3.Items.Add("ASD")
            cmbCounty3.Items.Add("CRA")
            cmbCounty3.Items.Add("ERI")
            cmbCounty3.Items.Add("HUR")
            cmbCounty3.Items.Add("LOR")
            cmbCounty3.Items.Add("MED")
            cmbCounty3.Items.Add("RIC")
            cmbCounty3.Items.Add("WAY")
            cmbCounty3.Items.Add("District Wide")

            cmbCounty3.SelectedIndex = 0

        ElseIf cmbDistrict2.Text = "04" Then

            cmbCounty3.Items.Clear()

            cmbCounty3.Items.Add("ATB")
            cmbCounty3.Items.Add("MAH")
            cmbCounty3.Items.Add("POR")
            cmbCounty3.Items.Add("STA")
            cmbCounty3.Items.Add("SUM")
            cmbCounty3.Items.Add("TRU")
            cmbCounty3.Items.Add("District Wide")

            cmbCounty3.SelectedIndex = 0

        ElseIf cmbDistrict2.Text = "05" Then

            cmbCounty3.Items.Clear()

            cmbCounty3.Items.Add("COS")
            cmbCounty3.Items.Add("FAI")
            cmbCounty3.Items.Add("GUE")
            cmbCounty3.Items.Add("KNO")
            cmbCounty3.Items.Add("LIC")
            cmbCounty3.Items.Add("MUS")
            cmbCounty3.Items.Add("PER")
            cmbCounty3.Items.Add("District Wide")

            cmbCounty3.SelectedIndex = 0

        ElseIf cmbDistrict2.Text = "06" Then

            cmbCounty3.Items.Clear()

            cmbCounty3.Items.Add("DEL")
            cmbCounty3.Items.Add("FAY")
            cmbCounty3.Items.Add("FRA")
            cmbCounty3.Items.Add("MAD")
            cmbCounty3.Items.Add("MAR")
            cmbCounty3.Items.Add("MRW")
            cmbCounty3.Items.Add("PIC")
            cmbCounty3.Items.Add("UNI")
            cmbCounty3.Items.Add("District Wide")

            cmbCounty3.SelectedIndex = 0

        ElseIf cmbDistrict2.Text = "07" Then

            cmbCounty3.Items.Clear()

            cmbCounty3.Items.Add("AUG")
            cmbCounty3.Items.Add("CHP")
            cmbCounty3.Items.Add("CLA")
            cmbCounty3.Items.Add("DAR")
            cmbCounty3.Items.Add("LOG")
            cmbCounty3.Items.Add("MER")
            cmbCounty3.Items.Add("MIA")
            cmbCounty3.Items.Add("MOT")
            cmbCounty3.Items.Add("SHE")
            cmbCounty3.Items.Add("District Wide")

            cmbCounty3.SelectedIndex = 0

        ElseIf cmbDistrict2.Text = "08" Then

            cmbCounty3.Items.Clear()

            cmbCounty3.Items.Add("BUT")
            cmbCounty3.Items.Add("CLE")
            cmbCounty3.Items.Add("CLI")
            cmbCounty3.Items.Add("GRE")
            cmbCounty3.Items.Add("HAM")
            cmbCounty3.Items.Add("PRE")
            cmbCounty3.Items.Add("WAR")
            cmbCounty3.Items.Add("District Wide")

            cmbCounty3.SelectedIndex = 0

        ElseIf cmbDistrict2.Text = "09" Then

            cmbCounty3.Items.Clear()

            cmbCounty3.Items.Add("ADA")
            cmbCounty3.Items.Add("BRO")
            cmbCounty3.Items.Add("HIG")
            cmbCounty3.Items.Add("JAC")
            cmbCounty3.Items.Add("LAW")
            cmbCounty3.Items.Add("PIK")
            cmbCounty3.Items.Add("ROS")
            cmbCounty3.Items.Add("SCI")
            cmbCounty3.Items.Add("District Wide")

            cmbCounty3.SelectedIndex = 0

        ElseIf cmbDistrict2.Text = "10" Then

            cmbCounty3.Items.Clear()

            cmbCounty3.Items.Add("ATH")
            cmbCounty3.Items.Add("GAL")
            cmbCounty3.Items.Add("HOC")
            cmbCounty3.Items.Add("MEG")
            cmbCounty3.Items.Add("MOE")
            cmbCounty3.Items.Add("MRG")
            cmbCounty3.Items.Add("NOB")
            cmbCounty3.Items.Add("VIN")
            cmbCounty3.Items.Add("WAS")
            cmbCounty3.Items.Add("District Wide")

            cmbCounty3.SelectedIndex = 0

        ElseIf cmbDistrict2.Text = "11" Then

            cmbCounty3.Items.Clear()

            cmbCounty3.Items.Add("BEL")
            cmbCounty3.Items.Add("CAR")
            cmbCounty3.Items.Add("COL")
            cmbCounty3.Items.Add("JEF")
            cmbCounty3.Items.Add("HAS")
            cmbCounty3.Items.Add("HOL")
            cmbCounty3.Items.Add("TUS")
            cmbCounty3.Items.Add("District Wide")

            cmbCounty3.SelectedIndex = 0

        ElseIf cmbDistrict2.Text = "12" Then

            cmbCounty3.Items.Clear()

            cmbCounty3.Items.Add("CUY")
            cmbCounty3.Items.Add("LAK")
            cmbCounty3.Items.Add("GEA")
            cmbCounty3.Items.Add("District Wide")
            cmbCounty3.SelectedIndex = 0

        End If

    End Sub

    ''' <summary>
    ''' Checking this does what "District Wide No PID" does in cmbCounty_SelectedIndexChanged: GCS
    ''' "Undefined" and the PID locked at "000000". Unchecking clears the PID and unlocks it, and
    ''' leaves the GCS as it was.
    ''' </summary>
    Private Sub chkNOPID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNOPID.CheckedChanged
        If chkNOPID.Checked = True Then
            cmbGCS.SelectedItem = "Undefined"
            txtPID.Text = "000000"
            txtPID.Enabled = False
        Else
            txtPID.Text = ""
            txtPID.Enabled = True
        End If

    End Sub
End Class
