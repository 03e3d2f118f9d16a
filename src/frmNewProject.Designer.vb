<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewProject
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent() 

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewProject))
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPID = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtProjectData = New System.Windows.Forms.TextBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.btnCreate = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbGCS = New System.Windows.Forms.ComboBox
        Me.txtProjectPCF = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbCounty = New System.Windows.Forms.ComboBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkAerial = New System.Windows.Forms.CheckBox
        Me.chkDrainage = New System.Windows.Forms.CheckBox
        Me.chkGeotechnical = New System.Windows.Forms.CheckBox
        Me.chkLandscape = New System.Windows.Forms.CheckBox
        Me.chkLighting = New System.Windows.Forms.CheckBox
        Me.chkMOT = New System.Windows.Forms.CheckBox
        Me.chkSignals = New System.Windows.Forms.CheckBox
        Me.chkStructures = New System.Windows.Forms.CheckBox
        Me.chkTraffic = New System.Windows.Forms.CheckBox
        Me.chkUtilities = New System.Windows.Forms.CheckBox
        Me.GroupDesign = New System.Windows.Forms.GroupBox
        Me.chkAll = New System.Windows.Forms.CheckBox
        Me.chkSurvey = New System.Windows.Forms.CheckBox
        Me.chkStandards = New System.Windows.Forms.CheckBox
        Me.chkRW = New System.Windows.Forms.CheckBox
        Me.chkRoadway = New System.Windows.Forms.CheckBox
        Me.chkGeopak = New System.Windows.Forms.CheckBox
        Me.RadioCreate = New System.Windows.Forms.RadioButton
        Me.RadioModify = New System.Windows.Forms.RadioButton
        Me.GroupCreate = New System.Windows.Forms.GroupBox
        Me.chkNOPID = New System.Windows.Forms.CheckBox
        Me.chkCounty = New System.Windows.Forms.CheckBox
        Me.cmbDistrict = New System.Windows.Forms.ComboBox
        Me.lblDistrict = New System.Windows.Forms.Label
        Me.btnSelectData = New System.Windows.Forms.Button
        Me.btnSelectPCF = New System.Windows.Forms.Button
        Me.GroupModify = New System.Windows.Forms.GroupBox
        Me.txtExistPIDFolder = New System.Windows.Forms.TextBox
        Me.btnSelectExist = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupStructures = New System.Windows.Forms.GroupBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Bridges = New System.Windows.Forms.TabPage
        Me.cmbCounty3 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbDistrict2 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbCode = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSLM = New System.Windows.Forms.TextBox
        Me.txtRoute = New System.Windows.Forms.TextBox
        Me.Walls = New System.Windows.Forms.TabPage
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtWallName = New System.Windows.Forms.TextBox
        Me.btnClearBridge = New System.Windows.Forms.Button
        Me.lstFolders = New System.Windows.Forms.ListBox
        Me.btnAddBridge = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateNewProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddFoldersToExistingProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HELPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstructionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupODOTcadd = New System.Windows.Forms.GroupBox
        Me.txtODOTcadd = New System.Windows.Forms.TextBox
        Me.btnSelectODOTcadd = New System.Windows.Forms.Button
        Me.GroupDesign.SuspendLayout()
        Me.GroupCreate.SuspendLayout()
        Me.GroupModify.SuspendLayout()
        Me.GroupStructures.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Bridges.SuspendLayout()
        Me.Walls.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupODOTcadd.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "PID Number:"
        '
        'txtPID
        '
        Me.txtPID.Location = New System.Drawing.Point(114, 126)
        Me.txtPID.MaxLength = 6
        Me.txtPID.Name = "txtPID"
        Me.txtPID.Size = New System.Drawing.Size(96, 20)
        Me.txtPID.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "ProjectData Folder:"
        '
        'txtProjectData
        '
        Me.txtProjectData.Location = New System.Drawing.Point(114, 19)
        Me.txtProjectData.Name = "txtProjectData"
        Me.txtProjectData.ReadOnly = True
        Me.txtProjectData.Size = New System.Drawing.Size(326, 20)
        Me.txtProjectData.TabIndex = 4
        Me.txtProjectData.TabStop = False
        '
        'btnCreate
        '
        Me.btnCreate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreate.Location = New System.Drawing.Point(340, 581)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(154, 23)
        Me.btnCreate.TabIndex = 15
        Me.btnCreate.Text = "Create"
        Me.btnCreate.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "GCS:"
        '
        'cmbGCS
        '
        Me.cmbGCS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGCS.FormattingEnabled = True
        Me.cmbGCS.Items.AddRange(New Object() {"Undefined", "OH83/2011-NF", "OH83/2011-SF"})
        Me.cmbGCS.Location = New System.Drawing.Point(114, 96)
        Me.cmbGCS.Name = "cmbGCS"
        Me.cmbGCS.Size = New System.Drawing.Size(157, 21)
        Me.cmbGCS.TabIndex = 7
        '
        'txtProjectPCF
        '
        Me.txtProjectPCF.Location = New System.Drawing.Point(114, 45)
        Me.txtProjectPCF.MaxLength = 5
        Me.txtProjectPCF.Name = "txtProjectPCF"
        Me.txtProjectPCF.ReadOnly = True
        Me.txtProjectPCF.Size = New System.Drawing.Size(326, 20)
        Me.txtProjectPCF.TabIndex = 17
        Me.txtProjectPCF.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "ProjectPCF Folder:"
        '
        'cmbCounty
        '
        Me.cmbCounty.DropDownHeight = 175
        Me.cmbCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCounty.FormattingEnabled = True
        Me.cmbCounty.IntegralHeight = False
        Me.cmbCounty.Location = New System.Drawing.Point(189, 69)
        Me.cmbCounty.Name = "cmbCounty"
        Me.cmbCounty.Size = New System.Drawing.Size(139, 21)
        Me.cmbCounty.TabIndex = 5
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(332, 127)
        Me.txtDescription.MaxLength = 15
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(139, 20)
        Me.txtDescription.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(221, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Optional Description:"
        '
        'chkAerial
        '
        Me.chkAerial.AutoSize = True
        Me.chkAerial.Enabled = False
        Me.chkAerial.Location = New System.Drawing.Point(379, 114)
        Me.chkAerial.Name = "chkAerial"
        Me.chkAerial.Size = New System.Drawing.Size(52, 17)
        Me.chkAerial.TabIndex = 1
        Me.chkAerial.Text = "Aerial"
        Me.chkAerial.UseVisualStyleBackColor = True
        Me.chkAerial.Visible = False
        '
        'chkDrainage
        '
        Me.chkDrainage.AutoSize = True
        Me.chkDrainage.Location = New System.Drawing.Point(19, 45)
        Me.chkDrainage.Name = "chkDrainage"
        Me.chkDrainage.Size = New System.Drawing.Size(69, 17)
        Me.chkDrainage.TabIndex = 2
        Me.chkDrainage.Text = "Drainage"
        Me.chkDrainage.UseVisualStyleBackColor = True
        '
        'chkGeotechnical
        '
        Me.chkGeotechnical.AutoSize = True
        Me.chkGeotechnical.Checked = True
        Me.chkGeotechnical.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGeotechnical.Enabled = False
        Me.chkGeotechnical.Location = New System.Drawing.Point(19, 91)
        Me.chkGeotechnical.Name = "chkGeotechnical"
        Me.chkGeotechnical.Size = New System.Drawing.Size(89, 17)
        Me.chkGeotechnical.TabIndex = 4
        Me.chkGeotechnical.Text = "Geotechnical"
        Me.chkGeotechnical.UseVisualStyleBackColor = True
        '
        'chkLandscape
        '
        Me.chkLandscape.AutoSize = True
        Me.chkLandscape.Location = New System.Drawing.Point(19, 114)
        Me.chkLandscape.Name = "chkLandscape"
        Me.chkLandscape.Size = New System.Drawing.Size(79, 17)
        Me.chkLandscape.TabIndex = 5
        Me.chkLandscape.Text = "Landscape"
        Me.chkLandscape.UseVisualStyleBackColor = True
        '
        'chkLighting
        '
        Me.chkLighting.AutoSize = True
        Me.chkLighting.Location = New System.Drawing.Point(139, 45)
        Me.chkLighting.Name = "chkLighting"
        Me.chkLighting.Size = New System.Drawing.Size(63, 17)
        Me.chkLighting.TabIndex = 6
        Me.chkLighting.Text = "Lighting"
        Me.chkLighting.UseVisualStyleBackColor = True
        '
        'chkMOT
        '
        Me.chkMOT.AutoSize = True
        Me.chkMOT.Location = New System.Drawing.Point(139, 68)
        Me.chkMOT.Name = "chkMOT"
        Me.chkMOT.Size = New System.Drawing.Size(50, 17)
        Me.chkMOT.TabIndex = 7
        Me.chkMOT.Text = "MOT"
        Me.chkMOT.UseVisualStyleBackColor = True
        '
        'chkSignals
        '
        Me.chkSignals.AutoSize = True
        Me.chkSignals.Location = New System.Drawing.Point(254, 45)
        Me.chkSignals.Name = "chkSignals"
        Me.chkSignals.Size = New System.Drawing.Size(60, 17)
        Me.chkSignals.TabIndex = 10
        Me.chkSignals.Text = "Signals"
        Me.chkSignals.UseVisualStyleBackColor = True
        '
        'chkStructures
        '
        Me.chkStructures.AutoSize = True
        Me.chkStructures.Location = New System.Drawing.Point(254, 91)
        Me.chkStructures.Name = "chkStructures"
        Me.chkStructures.Size = New System.Drawing.Size(74, 17)
        Me.chkStructures.TabIndex = 12
        Me.chkStructures.Text = "Structures"
        Me.chkStructures.UseVisualStyleBackColor = True
        '
        'chkTraffic
        '
        Me.chkTraffic.AutoSize = True
        Me.chkTraffic.Location = New System.Drawing.Point(379, 45)
        Me.chkTraffic.Name = "chkTraffic"
        Me.chkTraffic.Size = New System.Drawing.Size(56, 17)
        Me.chkTraffic.TabIndex = 14
        Me.chkTraffic.Text = "Traffic"
        Me.chkTraffic.UseVisualStyleBackColor = True
        '
        'chkUtilities
        '
        Me.chkUtilities.AutoSize = True
        Me.chkUtilities.Location = New System.Drawing.Point(379, 68)
        Me.chkUtilities.Name = "chkUtilities"
        Me.chkUtilities.Size = New System.Drawing.Size(59, 17)
        Me.chkUtilities.TabIndex = 15
        Me.chkUtilities.Text = "Utilities"
        Me.chkUtilities.UseVisualStyleBackColor = True
        '
        'GroupDesign
        '
        Me.GroupDesign.Controls.Add(Me.chkAll)
        Me.GroupDesign.Controls.Add(Me.chkSurvey)
        Me.GroupDesign.Controls.Add(Me.chkStandards)
        Me.GroupDesign.Controls.Add(Me.chkRW)
        Me.GroupDesign.Controls.Add(Me.chkRoadway)
        Me.GroupDesign.Controls.Add(Me.chkGeopak)
        Me.GroupDesign.Controls.Add(Me.chkAerial)
        Me.GroupDesign.Controls.Add(Me.chkUtilities)
        Me.GroupDesign.Controls.Add(Me.chkDrainage)
        Me.GroupDesign.Controls.Add(Me.chkTraffic)
        Me.GroupDesign.Controls.Add(Me.chkGeotechnical)
        Me.GroupDesign.Controls.Add(Me.chkStructures)
        Me.GroupDesign.Controls.Add(Me.chkLandscape)
        Me.GroupDesign.Controls.Add(Me.chkSignals)
        Me.GroupDesign.Controls.Add(Me.chkLighting)
        Me.GroupDesign.Controls.Add(Me.chkMOT)
        Me.GroupDesign.Enabled = False
        Me.GroupDesign.Location = New System.Drawing.Point(12, 240)
        Me.GroupDesign.Name = "GroupDesign"
        Me.GroupDesign.Size = New System.Drawing.Size(482, 137)
        Me.GroupDesign.TabIndex = 7
        Me.GroupDesign.TabStop = False
        Me.GroupDesign.Text = "Optional Discipline Specific Design Sub-Folders"
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Location = New System.Drawing.Point(19, 21)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(54, 17)
        Me.chkAll.TabIndex = 0
        Me.chkAll.Text = "All On"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'chkSurvey
        '
        Me.chkSurvey.AutoSize = True
        Me.chkSurvey.Checked = True
        Me.chkSurvey.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSurvey.Location = New System.Drawing.Point(254, 114)
        Me.chkSurvey.Name = "chkSurvey"
        Me.chkSurvey.Size = New System.Drawing.Size(59, 17)
        Me.chkSurvey.TabIndex = 13
        Me.chkSurvey.Text = "Survey"
        Me.chkSurvey.UseVisualStyleBackColor = True
        '
        'chkStandards
        '
        Me.chkStandards.AutoSize = True
        Me.chkStandards.Checked = True
        Me.chkStandards.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStandards.Enabled = False
        Me.chkStandards.Location = New System.Drawing.Point(254, 68)
        Me.chkStandards.Name = "chkStandards"
        Me.chkStandards.Size = New System.Drawing.Size(74, 17)
        Me.chkStandards.TabIndex = 11
        Me.chkStandards.Text = "Standards"
        Me.chkStandards.UseVisualStyleBackColor = True
        '
        'chkRW
        '
        Me.chkRW.AutoSize = True
        Me.chkRW.Location = New System.Drawing.Point(139, 114)
        Me.chkRW.Name = "chkRW"
        Me.chkRW.Size = New System.Drawing.Size(45, 17)
        Me.chkRW.TabIndex = 9
        Me.chkRW.Text = "RW"
        Me.chkRW.UseVisualStyleBackColor = True
        '
        'chkRoadway
        '
        Me.chkRoadway.AutoSize = True
        Me.chkRoadway.Checked = True
        Me.chkRoadway.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRoadway.Enabled = False
        Me.chkRoadway.Location = New System.Drawing.Point(139, 91)
        Me.chkRoadway.Name = "chkRoadway"
        Me.chkRoadway.Size = New System.Drawing.Size(71, 17)
        Me.chkRoadway.TabIndex = 8
        Me.chkRoadway.Text = "Roadway"
        Me.chkRoadway.UseVisualStyleBackColor = True
        '
        'chkGeopak
        '
        Me.chkGeopak.AutoSize = True
        Me.chkGeopak.Checked = True
        Me.chkGeopak.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGeopak.Location = New System.Drawing.Point(19, 68)
        Me.chkGeopak.Name = "chkGeopak"
        Me.chkGeopak.Size = New System.Drawing.Size(64, 17)
        Me.chkGeopak.TabIndex = 3
        Me.chkGeopak.Text = "Geopak"
        Me.chkGeopak.UseVisualStyleBackColor = True
        '
        'RadioCreate
        '
        Me.RadioCreate.AutoSize = True
        Me.RadioCreate.Checked = True
        Me.RadioCreate.Enabled = False
        Me.RadioCreate.Location = New System.Drawing.Point(534, 27)
        Me.RadioCreate.Name = "RadioCreate"
        Me.RadioCreate.Size = New System.Drawing.Size(117, 17)
        Me.RadioCreate.TabIndex = 0
        Me.RadioCreate.TabStop = True
        Me.RadioCreate.Text = "Create New Project"
        Me.RadioCreate.UseVisualStyleBackColor = True
        Me.RadioCreate.Visible = False
        '
        'RadioModify
        '
        Me.RadioModify.AutoSize = True
        Me.RadioModify.Location = New System.Drawing.Point(657, 27)
        Me.RadioModify.Name = "RadioModify"
        Me.RadioModify.Size = New System.Drawing.Size(168, 17)
        Me.RadioModify.TabIndex = 1
        Me.RadioModify.Text = "Add Folders to Existing Project"
        Me.RadioModify.UseVisualStyleBackColor = True
        Me.RadioModify.Visible = False
        '
        'GroupCreate
        '
        Me.GroupCreate.Controls.Add(Me.chkNOPID)
        Me.GroupCreate.Controls.Add(Me.chkCounty)
        Me.GroupCreate.Controls.Add(Me.cmbDistrict)
        Me.GroupCreate.Controls.Add(Me.lblDistrict)
        Me.GroupCreate.Controls.Add(Me.txtProjectData)
        Me.GroupCreate.Controls.Add(Me.Label2)
        Me.GroupCreate.Controls.Add(Me.btnSelectData)
        Me.GroupCreate.Controls.Add(Me.txtPID)
        Me.GroupCreate.Controls.Add(Me.Label3)
        Me.GroupCreate.Controls.Add(Me.Label4)
        Me.GroupCreate.Controls.Add(Me.cmbCounty)
        Me.GroupCreate.Controls.Add(Me.cmbGCS)
        Me.GroupCreate.Controls.Add(Me.txtDescription)
        Me.GroupCreate.Controls.Add(Me.Label1)
        Me.GroupCreate.Controls.Add(Me.Label6)
        Me.GroupCreate.Controls.Add(Me.btnSelectPCF)
        Me.GroupCreate.Controls.Add(Me.txtProjectPCF)
        Me.GroupCreate.Location = New System.Drawing.Point(12, 81)
        Me.GroupCreate.Name = "GroupCreate"
        Me.GroupCreate.Size = New System.Drawing.Size(482, 153)
        Me.GroupCreate.TabIndex = 3
        Me.GroupCreate.TabStop = False
        Me.GroupCreate.Text = "Create New Project"
        '
        'chkNOPID
        '
        Me.chkNOPID.AutoSize = True
        Me.chkNOPID.Location = New System.Drawing.Point(336, 95)
        Me.chkNOPID.Name = "chkNOPID"
        Me.chkNOPID.Size = New System.Drawing.Size(85, 17)
        Me.chkNOPID.TabIndex = 44
        Me.chkNOPID.Text = "Never a PID"
        Me.chkNOPID.UseVisualStyleBackColor = True
        '
        'chkCounty
        '
        Me.chkCounty.AutoSize = True
        Me.chkCounty.Location = New System.Drawing.Point(336, 72)
        Me.chkCounty.Name = "chkCounty"
        Me.chkCounty.Size = New System.Drawing.Size(129, 17)
        Me.chkCounty.TabIndex = 6
        Me.chkCounty.Text = "Include County Folder"
        Me.chkCounty.UseVisualStyleBackColor = True
        '
        'cmbDistrict
        '
        Me.cmbDistrict.DropDownHeight = 175
        Me.cmbDistrict.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistrict.FormattingEnabled = True
        Me.cmbDistrict.IntegralHeight = False
        Me.cmbDistrict.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmbDistrict.Location = New System.Drawing.Point(114, 69)
        Me.cmbDistrict.Name = "cmbDistrict"
        Me.cmbDistrict.Size = New System.Drawing.Size(59, 21)
        Me.cmbDistrict.TabIndex = 4
        '
        'lblDistrict
        '
        Me.lblDistrict.AutoSize = True
        Me.lblDistrict.Location = New System.Drawing.Point(10, 72)
        Me.lblDistrict.Name = "lblDistrict"
        Me.lblDistrict.Size = New System.Drawing.Size(42, 13)
        Me.lblDistrict.TabIndex = 43
        Me.lblDistrict.Text = "District:"
        '
        'btnSelectData
        '
        Me.btnSelectData.Image = My.Resources.Resources.btn_search_over_BIDI
        Me.btnSelectData.Location = New System.Drawing.Point(446, 17)
        Me.btnSelectData.Name = "btnSelectData"
        Me.btnSelectData.Size = New System.Drawing.Size(25, 23)
        Me.btnSelectData.TabIndex = 0
        Me.btnSelectData.UseVisualStyleBackColor = True
        '
        'btnSelectPCF
        '
        Me.btnSelectPCF.Image = My.Resources.Resources.btn_search_over_BIDI
        Me.btnSelectPCF.Location = New System.Drawing.Point(446, 43)
        Me.btnSelectPCF.Name = "btnSelectPCF"
        Me.btnSelectPCF.Size = New System.Drawing.Size(25, 23)
        Me.btnSelectPCF.TabIndex = 1
        Me.btnSelectPCF.UseVisualStyleBackColor = True
        '
        'GroupModify
        '
        Me.GroupModify.Controls.Add(Me.txtExistPIDFolder)
        Me.GroupModify.Controls.Add(Me.btnSelectExist)
        Me.GroupModify.Controls.Add(Me.Label5)
        Me.GroupModify.Location = New System.Drawing.Point(534, 81)
        Me.GroupModify.Name = "GroupModify"
        Me.GroupModify.Size = New System.Drawing.Size(482, 48)
        Me.GroupModify.TabIndex = 41
        Me.GroupModify.TabStop = False
        Me.GroupModify.Text = "Add Folders to Existing Project"
        Me.GroupModify.Visible = False
        '
        'txtExistPIDFolder
        '
        Me.txtExistPIDFolder.Location = New System.Drawing.Point(129, 19)
        Me.txtExistPIDFolder.Name = "txtExistPIDFolder"
        Me.txtExistPIDFolder.ReadOnly = True
        Me.txtExistPIDFolder.Size = New System.Drawing.Size(311, 20)
        Me.txtExistPIDFolder.TabIndex = 9
        Me.txtExistPIDFolder.TabStop = False
        '
        'btnSelectExist
        '
        Me.btnSelectExist.Image = My.Resources.Resources.btn_search_over_BIDI
        Me.btnSelectExist.Location = New System.Drawing.Point(446, 16)
        Me.btnSelectExist.Name = "btnSelectExist"
        Me.btnSelectExist.Size = New System.Drawing.Size(25, 23)
        Me.btnSelectExist.TabIndex = 7
        Me.btnSelectExist.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Project PID Folder:"
        '
        'GroupStructures
        '
        Me.GroupStructures.Controls.Add(Me.TabControl1)
        Me.GroupStructures.Controls.Add(Me.btnClearBridge)
        Me.GroupStructures.Controls.Add(Me.lstFolders)
        Me.GroupStructures.Controls.Add(Me.btnAddBridge)
        Me.GroupStructures.Enabled = False
        Me.GroupStructures.Location = New System.Drawing.Point(12, 383)
        Me.GroupStructures.Name = "GroupStructures"
        Me.GroupStructures.Size = New System.Drawing.Size(482, 192)
        Me.GroupStructures.TabIndex = 42
        Me.GroupStructures.TabStop = False
        Me.GroupStructures.Text = "Structure Folders"
        Me.GroupStructures.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Bridges)
        Me.TabControl1.Controls.Add(Me.Walls)
        Me.TabControl1.Location = New System.Drawing.Point(6, 19)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(242, 166)
        Me.TabControl1.TabIndex = 44
        '
        'Bridges
        '
        Me.Bridges.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Bridges.Controls.Add(Me.cmbCounty3)
        Me.Bridges.Controls.Add(Me.Label12)
        Me.Bridges.Controls.Add(Me.cmbDistrict2)
        Me.Bridges.Controls.Add(Me.Label8)
        Me.Bridges.Controls.Add(Me.Label11)
        Me.Bridges.Controls.Add(Me.cmbCode)
        Me.Bridges.Controls.Add(Me.Label10)
        Me.Bridges.Controls.Add(Me.Label9)
        Me.Bridges.Controls.Add(Me.txtSLM)
        Me.Bridges.Controls.Add(Me.txtRoute)
        Me.Bridges.Location = New System.Drawing.Point(4, 22)
        Me.Bridges.Name = "Bridges"
        Me.Bridges.Padding = New System.Windows.Forms.Padding(3)
        Me.Bridges.Size = New System.Drawing.Size(234, 140)
        Me.Bridges.TabIndex = 0
        Me.Bridges.Text = "Bridges"
        '
        'cmbCounty3
        '
        Me.cmbCounty3.DropDownHeight = 175
        Me.cmbCounty3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCounty3.FormattingEnabled = True
        Me.cmbCounty3.IntegralHeight = False
        Me.cmbCounty3.Location = New System.Drawing.Point(129, 8)
        Me.cmbCounty3.Name = "cmbCounty3"
        Me.cmbCounty3.Size = New System.Drawing.Size(97, 21)
        Me.cmbCounty3.TabIndex = 47
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "County:"
        '
        'cmbDistrict2
        '
        Me.cmbDistrict2.DropDownHeight = 175
        Me.cmbDistrict2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistrict2.FormattingEnabled = True
        Me.cmbDistrict2.IntegralHeight = False
        Me.cmbDistrict2.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmbDistrict2.Location = New System.Drawing.Point(81, 8)
        Me.cmbDistrict2.Name = "cmbDistrict2"
        Me.cmbDistrict2.Size = New System.Drawing.Size(42, 21)
        Me.cmbDistrict2.TabIndex = 46
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 119)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(215, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Examples: FRA070_1234L, FRA161_1234C"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 39)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Route Number (3 Char):"
        '
        'cmbCode
        '
        Me.cmbCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCode.FormattingEnabled = True
        Me.cmbCode.Items.AddRange(New Object() {"L (Left)", "R (Right)", "C (Center)", "P (Ramp)"})
        Me.cmbCode.Location = New System.Drawing.Point(155, 88)
        Me.cmbCode.Name = "cmbCode"
        Me.cmbCode.Size = New System.Drawing.Size(71, 21)
        Me.cmbCode.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(149, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Straight Line Mileage (4 Char):"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Code:"
        '
        'txtSLM
        '
        Me.txtSLM.Location = New System.Drawing.Point(155, 62)
        Me.txtSLM.MaxLength = 4
        Me.txtSLM.Name = "txtSLM"
        Me.txtSLM.Size = New System.Drawing.Size(71, 20)
        Me.txtSLM.TabIndex = 3
        '
        'txtRoute
        '
        Me.txtRoute.Location = New System.Drawing.Point(155, 36)
        Me.txtRoute.MaxLength = 3
        Me.txtRoute.Name = "txtRoute"
        Me.txtRoute.Size = New System.Drawing.Size(71, 20)
        Me.txtRoute.TabIndex = 2
        '
        'Walls
        '
        Me.Walls.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Walls.Controls.Add(Me.Label7)
        Me.Walls.Controls.Add(Me.Label14)
        Me.Walls.Controls.Add(Me.txtWallName)
        Me.Walls.Location = New System.Drawing.Point(4, 22)
        Me.Walls.Name = "Walls"
        Me.Walls.Padding = New System.Windows.Forms.Padding(3)
        Me.Walls.Size = New System.Drawing.Size(234, 140)
        Me.Walls.TabIndex = 1
        Me.Walls.Text = "Walls"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 119)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(155, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Examples: Wall_001, Wall_01A"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(144, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Wall Name/Number (3 Char):"
        '
        'txtWallName
        '
        Me.txtWallName.Location = New System.Drawing.Point(155, 8)
        Me.txtWallName.MaxLength = 3
        Me.txtWallName.Name = "txtWallName"
        Me.txtWallName.Size = New System.Drawing.Size(71, 20)
        Me.txtWallName.TabIndex = 3
        '
        'btnClearBridge
        '
        Me.btnClearBridge.Location = New System.Drawing.Point(252, 76)
        Me.btnClearBridge.Name = "btnClearBridge"
        Me.btnClearBridge.Size = New System.Drawing.Size(68, 23)
        Me.btnClearBridge.TabIndex = 27
        Me.btnClearBridge.Text = "Remove"
        Me.btnClearBridge.UseVisualStyleBackColor = True
        '
        'lstFolders
        '
        Me.lstFolders.FormattingEnabled = True
        Me.lstFolders.Location = New System.Drawing.Point(326, 47)
        Me.lstFolders.Name = "lstFolders"
        Me.lstFolders.Size = New System.Drawing.Size(150, 134)
        Me.lstFolders.TabIndex = 22
        Me.lstFolders.TabStop = False
        '
        'btnAddBridge
        '
        Me.btnAddBridge.Location = New System.Drawing.Point(252, 47)
        Me.btnAddBridge.Name = "btnAddBridge"
        Me.btnAddBridge.Size = New System.Drawing.Size(68, 23)
        Me.btnAddBridge.TabIndex = 24
        Me.btnAddBridge.Text = "Add to List"
        Me.btnAddBridge.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 581)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(322, 23)
        Me.ProgressBar1.TabIndex = 43
        Me.ProgressBar1.UseWaitCursor = True
        Me.ProgressBar1.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModeToolStripMenuItem, Me.HELPToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1082, 24)
        Me.MenuStrip1.TabIndex = 44
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ModeToolStripMenuItem
        '
        Me.ModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateNewProjectToolStripMenuItem, Me.AddFoldersToExistingProjectToolStripMenuItem})
        Me.ModeToolStripMenuItem.Name = "ModeToolStripMenuItem"
        Me.ModeToolStripMenuItem.Size = New System.Drawing.Size(72, 20)
        Me.ModeToolStripMenuItem.Text = "Operation"
        '
        'CreateNewProjectToolStripMenuItem
        '
        Me.CreateNewProjectToolStripMenuItem.Enabled = False
        Me.CreateNewProjectToolStripMenuItem.Name = "CreateNewProjectToolStripMenuItem"
        Me.CreateNewProjectToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.CreateNewProjectToolStripMenuItem.Text = "Create New Project"
        '
        'AddFoldersToExistingProjectToolStripMenuItem
        '
        Me.AddFoldersToExistingProjectToolStripMenuItem.Name = "AddFoldersToExistingProjectToolStripMenuItem"
        Me.AddFoldersToExistingProjectToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.AddFoldersToExistingProjectToolStripMenuItem.Text = "Add Folders to Existing Project"
        '
        'HELPToolStripMenuItem
        '
        Me.HELPToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InstructionsToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HELPToolStripMenuItem.Name = "HELPToolStripMenuItem"
        Me.HELPToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HELPToolStripMenuItem.Text = "Help"
        '
        'InstructionsToolStripMenuItem
        '
        Me.InstructionsToolStripMenuItem.Name = "InstructionsToolStripMenuItem"
        Me.InstructionsToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.InstructionsToolStripMenuItem.Text = "Instructions"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'GroupODOTcadd
        '
        Me.GroupODOTcadd.Controls.Add(Me.txtODOTcadd)
        Me.GroupODOTcadd.Controls.Add(Me.btnSelectODOTcadd)
        Me.GroupODOTcadd.Location = New System.Drawing.Point(12, 27)
        Me.GroupODOTcadd.Name = "GroupODOTcadd"
        Me.GroupODOTcadd.Size = New System.Drawing.Size(482, 48)
        Me.GroupODOTcadd.TabIndex = 45
        Me.GroupODOTcadd.TabStop = False
        Me.GroupODOTcadd.Text = "ODOTcadd Standards Folder"
        '
        'txtODOTcadd
        '
        Me.txtODOTcadd.Location = New System.Drawing.Point(13, 19)
        Me.txtODOTcadd.Name = "txtODOTcadd"
        Me.txtODOTcadd.ReadOnly = True
        Me.txtODOTcadd.Size = New System.Drawing.Size(427, 20)
        Me.txtODOTcadd.TabIndex = 9
        Me.txtODOTcadd.TabStop = False
        '
        'btnSelectODOTcadd
        '
        Me.btnSelectODOTcadd.Image = My.Resources.Resources.btn_search_over_BIDI
        Me.btnSelectODOTcadd.Location = New System.Drawing.Point(446, 16)
        Me.btnSelectODOTcadd.Name = "btnSelectODOTcadd"
        Me.btnSelectODOTcadd.Size = New System.Drawing.Size(25, 23)
        Me.btnSelectODOTcadd.TabIndex = 7
        Me.btnSelectODOTcadd.UseVisualStyleBackColor = True
        '
        'frmNewProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1082, 611)
        Me.Controls.Add(Me.GroupODOTcadd)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupStructures)
        Me.Controls.Add(Me.GroupModify)
        Me.Controls.Add(Me.GroupCreate)
        Me.Controls.Add(Me.RadioModify)
        Me.Controls.Add(Me.GroupDesign)
        Me.Controls.Add(Me.RadioCreate)
        Me.Controls.Add(Me.btnCreate)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmNewProject"
        Me.Text = "ODOTcadd: Create New Project"
        Me.GroupDesign.ResumeLayout(False)
        Me.GroupDesign.PerformLayout()
        Me.GroupCreate.ResumeLayout(False)
        Me.GroupCreate.PerformLayout()
        Me.GroupModify.ResumeLayout(False)
        Me.GroupModify.PerformLayout()
        Me.GroupStructures.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.Bridges.ResumeLayout(False)
        Me.Bridges.PerformLayout()
        Me.Walls.ResumeLayout(False)
        Me.Walls.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupODOTcadd.ResumeLayout(False)
        Me.GroupODOTcadd.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPID As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectData As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtProjectData As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbGCS As System.Windows.Forms.ComboBox
    Friend WithEvents txtProjectPCF As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectPCF As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbCounty As System.Windows.Forms.ComboBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkAerial As System.Windows.Forms.CheckBox
    Friend WithEvents chkDrainage As System.Windows.Forms.CheckBox
    Friend WithEvents chkGeotechnical As System.Windows.Forms.CheckBox
    Friend WithEvents chkLandscape As System.Windows.Forms.CheckBox
    Friend WithEvents chkLighting As System.Windows.Forms.CheckBox
    Friend WithEvents chkMOT As System.Windows.Forms.CheckBox
    Friend WithEvents chkSignals As System.Windows.Forms.CheckBox
    Friend WithEvents chkStructures As System.Windows.Forms.CheckBox
    Friend WithEvents chkTraffic As System.Windows.Forms.CheckBox
    Friend WithEvents chkUtilities As System.Windows.Forms.CheckBox
    Friend WithEvents GroupDesign As System.Windows.Forms.GroupBox
    Friend WithEvents chkGeopak As System.Windows.Forms.CheckBox
    Friend WithEvents chkRW As System.Windows.Forms.CheckBox
    Friend WithEvents chkRoadway As System.Windows.Forms.CheckBox
    Friend WithEvents chkSurvey As System.Windows.Forms.CheckBox
    Friend WithEvents chkStandards As System.Windows.Forms.CheckBox
    Friend WithEvents RadioCreate As System.Windows.Forms.RadioButton
    Friend WithEvents RadioModify As System.Windows.Forms.RadioButton
    Friend WithEvents GroupCreate As System.Windows.Forms.GroupBox
    Friend WithEvents GroupModify As System.Windows.Forms.GroupBox
    Friend WithEvents txtExistPIDFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectExist As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupStructures As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtRoute As System.Windows.Forms.TextBox
    Friend WithEvents txtSLM As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnClearBridge As System.Windows.Forms.Button
    Friend WithEvents lstFolders As System.Windows.Forms.ListBox
    Friend WithEvents btnAddBridge As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtWallName As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbDistrict As System.Windows.Forms.ComboBox
    Friend WithEvents lblDistrict As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents chkCounty As System.Windows.Forms.CheckBox
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Bridges As System.Windows.Forms.TabPage
    Friend WithEvents Walls As System.Windows.Forms.TabPage
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents HELPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstructionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateNewProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddFoldersToExistingProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupODOTcadd As System.Windows.Forms.GroupBox
    Friend WithEvents txtODOTcadd As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectODOTcadd As System.Windows.Forms.Button
    Friend WithEvents cmbDistrict2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCounty3 As System.Windows.Forms.ComboBox
    Friend WithEvents chkNOPID As System.Windows.Forms.CheckBox

End Class
