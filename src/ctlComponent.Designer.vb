<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlComponent
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlComponent))
        Me.txtPackageName = New System.Windows.Forms.TextBox()
        Me.txtPartNumber = New System.Windows.Forms.TextBox()
        Me.cboBuildStatus = New System.Windows.Forms.ComboBox()
        Me.lblPackageName = New System.Windows.Forms.Label()
        Me.lblPartNumber = New System.Windows.Forms.Label()
        Me.lblBuildStatus = New System.Windows.Forms.Label()
        Me.lblInstances = New System.Windows.Forms.Label()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.txtInstances = New System.Windows.Forms.TextBox()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.numHeight = New System.Windows.Forms.NumericUpDown()
        Me.SplitContainerVertical = New System.Windows.Forms.SplitContainer()
        Me.lblOrientation = New System.Windows.Forms.Label()
        Me.lblRefDes = New System.Windows.Forms.Label()
        Me.lblRotation = New System.Windows.Forms.Label()
        Me.lblOffsets = New System.Windows.Forms.Label()
        Me.lblConfigName = New System.Windows.Forms.Label()
        Me.lblPath = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbConfigs = New System.Windows.Forms.ComboBox()
        Me.cbOrientation = New System.Windows.Forms.ComboBox()
        Me.txtRDSeed = New System.Windows.Forms.TextBox()
        Me.txtXOffset = New System.Windows.Forms.TextBox()
        Me.txtRotation = New System.Windows.Forms.TextBox()
        Me.txtZOffset = New System.Windows.Forms.TextBox()
        Me.txtYOffset = New System.Windows.Forms.TextBox()
        Me.btnOpenPart = New System.Windows.Forms.Button()
        Me.txtFilename = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SplitContainerHorizontal = New System.Windows.Forms.SplitContainer()
        Me.pbPreview = New System.Windows.Forms.PictureBox()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picReject = New System.Windows.Forms.PictureBox()
        Me.picAccept = New System.Windows.Forms.PictureBox()
        Me.btnAddNewCustomProp = New System.Windows.Forms.Button()
        Me.btnDeleteCustomProp = New System.Windows.Forms.Button()
        Me.btnEditProperty = New System.Windows.Forms.Button()
        Me.lblDeviceClass = New System.Windows.Forms.Label()
        Me.txtDeviceClass = New System.Windows.Forms.TextBox()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerVertical, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerVertical.Panel1.SuspendLayout()
        Me.SplitContainerVertical.Panel2.SuspendLayout()
        Me.SplitContainerVertical.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SplitContainerHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerHorizontal.Panel1.SuspendLayout()
        Me.SplitContainerHorizontal.Panel2.SuspendLayout()
        Me.SplitContainerHorizontal.SuspendLayout()
        CType(Me.pbPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPackageName
        '
        Me.txtPackageName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPackageName.Location = New System.Drawing.Point(4, 4)
        Me.txtPackageName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPackageName.Name = "txtPackageName"
        Me.txtPackageName.Size = New System.Drawing.Size(183, 20)
        Me.txtPackageName.TabIndex = 0
        '
        'txtPartNumber
        '
        Me.txtPartNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPartNumber.Location = New System.Drawing.Point(4, 31)
        Me.txtPartNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartNumber.Name = "txtPartNumber"
        Me.txtPartNumber.Size = New System.Drawing.Size(183, 20)
        Me.txtPartNumber.TabIndex = 1
        '
        'cboBuildStatus
        '
        Me.cboBuildStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboBuildStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBuildStatus.FormattingEnabled = True
        Me.cboBuildStatus.Items.AddRange(New Object() {"Build New", "From Library"})
        Me.cboBuildStatus.Location = New System.Drawing.Point(4, 138)
        Me.cboBuildStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cboBuildStatus.Name = "cboBuildStatus"
        Me.cboBuildStatus.Size = New System.Drawing.Size(183, 21)
        Me.cboBuildStatus.TabIndex = 5
        '
        'lblPackageName
        '
        Me.lblPackageName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPackageName.AutoEllipsis = True
        Me.lblPackageName.Location = New System.Drawing.Point(3, 3)
        Me.lblPackageName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPackageName.Name = "lblPackageName"
        Me.lblPackageName.Size = New System.Drawing.Size(147, 21)
        Me.lblPackageName.TabIndex = 5
        Me.lblPackageName.Text = "ECAD Package Name"
        Me.lblPackageName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPartNumber
        '
        Me.lblPartNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPartNumber.AutoEllipsis = True
        Me.lblPartNumber.Location = New System.Drawing.Point(3, 30)
        Me.lblPartNumber.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPartNumber.Name = "lblPartNumber"
        Me.lblPartNumber.Size = New System.Drawing.Size(147, 21)
        Me.lblPartNumber.TabIndex = 6
        Me.lblPartNumber.Text = "ECAD Part Number"
        Me.lblPartNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBuildStatus
        '
        Me.lblBuildStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBuildStatus.AutoEllipsis = True
        Me.lblBuildStatus.Location = New System.Drawing.Point(3, 137)
        Me.lblBuildStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBuildStatus.Name = "lblBuildStatus"
        Me.lblBuildStatus.Size = New System.Drawing.Size(147, 21)
        Me.lblBuildStatus.TabIndex = 7
        Me.lblBuildStatus.Text = "Build Status"
        Me.lblBuildStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInstances
        '
        Me.lblInstances.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInstances.AutoEllipsis = True
        Me.lblInstances.Location = New System.Drawing.Point(3, 245)
        Me.lblInstances.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInstances.Name = "lblInstances"
        Me.lblInstances.Size = New System.Drawing.Size(147, 21)
        Me.lblInstances.TabIndex = 13
        Me.lblInstances.Text = "No of Instances"
        Me.lblInstances.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHeight
        '
        Me.lblHeight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHeight.AutoEllipsis = True
        Me.lblHeight.Location = New System.Drawing.Point(3, 110)
        Me.lblHeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(147, 21)
        Me.lblHeight.TabIndex = 18
        Me.lblHeight.Text = "ECAD Height (in/1000)"
        Me.lblHeight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInstances
        '
        Me.txtInstances.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInstances.Location = New System.Drawing.Point(4, 246)
        Me.txtInstances.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInstances.Name = "txtInstances"
        Me.txtInstances.ReadOnly = True
        Me.txtInstances.Size = New System.Drawing.Size(183, 20)
        Me.txtInstances.TabIndex = 17
        Me.txtInstances.TabStop = False
        '
        'cboType
        '
        Me.cboType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FormattingEnabled = True
        Me.cboType.Items.AddRange(New Object() {"Electrical", "Mechanical"})
        Me.cboType.Location = New System.Drawing.Point(4, 84)
        Me.cboType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(183, 21)
        Me.cboType.TabIndex = 3
        '
        'lblType
        '
        Me.lblType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblType.AutoEllipsis = True
        Me.lblType.Location = New System.Drawing.Point(3, 83)
        Me.lblType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(147, 21)
        Me.lblType.TabIndex = 15
        Me.lblType.Text = "ECAD Component Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight
        '
        Me.numHeight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numHeight.DecimalPlaces = 4
        Me.numHeight.Location = New System.Drawing.Point(4, 111)
        Me.numHeight.Margin = New System.Windows.Forms.Padding(4)
        Me.numHeight.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numHeight.Name = "numHeight"
        Me.numHeight.Size = New System.Drawing.Size(183, 20)
        Me.numHeight.TabIndex = 4
        Me.numHeight.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'SplitContainerVertical
        '
        Me.SplitContainerVertical.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainerVertical.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainerVertical.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerVertical.Name = "SplitContainerVertical"
        '
        'SplitContainerVertical.Panel1
        '
        Me.SplitContainerVertical.Panel1.Controls.Add(Me.lblDeviceClass)
        Me.SplitContainerVertical.Panel1.Controls.Add(Me.lblOrientation)
        Me.SplitContainerVertical.Panel1.Controls.Add(Me.lblRefDes)
        Me.SplitContainerVertical.Panel1.Controls.Add(Me.lblRotation)
        Me.SplitContainerVertical.Panel1.Controls.Add(Me.lblOffsets)
        Me.SplitContainerVertical.Panel1.Controls.Add(Me.lblConfigName)
        Me.SplitContainerVertical.Panel1.Controls.Add(Me.lblPath)
        Me.SplitContainerVertical.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainerVertical.Panel1.Controls.Add(Me.lblPackageName)
        Me.SplitContainerVertical.Panel1.Controls.Add(Me.lblPartNumber)
        Me.SplitContainerVertical.Panel1.Controls.Add(Me.lblBuildStatus)
        Me.SplitContainerVertical.Panel1.Controls.Add(Me.lblInstances)
        Me.SplitContainerVertical.Panel1.Controls.Add(Me.lblType)
        Me.SplitContainerVertical.Panel1.Controls.Add(Me.lblHeight)
        '
        'SplitContainerVertical.Panel2
        '
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.txtDeviceClass)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.cbConfigs)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.cbOrientation)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.txtRDSeed)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.txtXOffset)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.txtRotation)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.txtZOffset)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.txtYOffset)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.btnOpenPart)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.txtFilename)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.txtPackageName)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.cboType)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.txtPartNumber)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.txtInstances)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.cboBuildStatus)
        Me.SplitContainerVertical.Panel2.Controls.Add(Me.numHeight)
        Me.SplitContainerVertical.Size = New System.Drawing.Size(343, 352)
        Me.SplitContainerVertical.SplitterDistance = 154
        Me.SplitContainerVertical.SplitterWidth = 2
        Me.SplitContainerVertical.TabIndex = 22
        '
        'lblOrientation
        '
        Me.lblOrientation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOrientation.AutoEllipsis = True
        Me.lblOrientation.Location = New System.Drawing.Point(3, 326)
        Me.lblOrientation.Name = "lblOrientation"
        Me.lblOrientation.Size = New System.Drawing.Size(147, 21)
        Me.lblOrientation.TabIndex = 91
        Me.lblOrientation.Text = "Orientation"
        Me.lblOrientation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRefDes
        '
        Me.lblRefDes.AllowDrop = True
        Me.lblRefDes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRefDes.AutoEllipsis = True
        Me.lblRefDes.BackColor = System.Drawing.Color.Transparent
        Me.lblRefDes.Location = New System.Drawing.Point(3, 218)
        Me.lblRefDes.Name = "lblRefDes"
        Me.lblRefDes.Size = New System.Drawing.Size(147, 21)
        Me.lblRefDes.TabIndex = 88
        Me.lblRefDes.Text = "Ref. Des. Prefix"
        Me.lblRefDes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRotation
        '
        Me.lblRotation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRotation.AutoEllipsis = True
        Me.lblRotation.BackColor = System.Drawing.Color.Transparent
        Me.lblRotation.Location = New System.Drawing.Point(3, 299)
        Me.lblRotation.Name = "lblRotation"
        Me.lblRotation.Size = New System.Drawing.Size(147, 21)
        Me.lblRotation.TabIndex = 90
        Me.lblRotation.Text = "Rotation (Degrees)"
        Me.lblRotation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOffsets
        '
        Me.lblOffsets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOffsets.AutoEllipsis = True
        Me.lblOffsets.BackColor = System.Drawing.Color.Transparent
        Me.lblOffsets.Location = New System.Drawing.Point(3, 272)
        Me.lblOffsets.Name = "lblOffsets"
        Me.lblOffsets.Size = New System.Drawing.Size(147, 21)
        Me.lblOffsets.TabIndex = 89
        Me.lblOffsets.Text = "X,Y and Z Offsets (mm)"
        Me.lblOffsets.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConfigName
        '
        Me.lblConfigName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConfigName.AutoEllipsis = True
        Me.lblConfigName.BackColor = System.Drawing.Color.Transparent
        Me.lblConfigName.Location = New System.Drawing.Point(3, 191)
        Me.lblConfigName.Name = "lblConfigName"
        Me.lblConfigName.Size = New System.Drawing.Size(147, 21)
        Me.lblConfigName.TabIndex = 85
        Me.lblConfigName.Text = "SW Configuration Name"
        Me.lblConfigName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPath
        '
        Me.lblPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPath.AutoEllipsis = True
        Me.lblPath.BackColor = System.Drawing.Color.Transparent
        Me.lblPath.Location = New System.Drawing.Point(3, 164)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(147, 21)
        Me.lblPath.TabIndex = 84
        Me.lblPath.Text = "SW Component Path"
        Me.lblPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(153, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 352)
        Me.Panel1.TabIndex = 22
        '
        'cbConfigs
        '
        Me.cbConfigs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbConfigs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbConfigs.FormattingEnabled = True
        Me.cbConfigs.Location = New System.Drawing.Point(4, 191)
        Me.cbConfigs.Name = "cbConfigs"
        Me.cbConfigs.Size = New System.Drawing.Size(183, 21)
        Me.cbConfigs.TabIndex = 7
        '
        'cbOrientation
        '
        Me.cbOrientation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbOrientation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOrientation.FormattingEnabled = True
        Me.cbOrientation.Location = New System.Drawing.Point(4, 326)
        Me.cbOrientation.Name = "cbOrientation"
        Me.cbOrientation.Size = New System.Drawing.Size(183, 21)
        Me.cbOrientation.TabIndex = 13
        '
        'txtRDSeed
        '
        Me.txtRDSeed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRDSeed.Location = New System.Drawing.Point(4, 219)
        Me.txtRDSeed.Name = "txtRDSeed"
        Me.txtRDSeed.Size = New System.Drawing.Size(183, 20)
        Me.txtRDSeed.TabIndex = 8
        '
        'txtXOffset
        '
        Me.txtXOffset.Location = New System.Drawing.Point(4, 273)
        Me.txtXOffset.Name = "txtXOffset"
        Me.txtXOffset.Size = New System.Drawing.Size(41, 20)
        Me.txtXOffset.TabIndex = 9
        '
        'txtRotation
        '
        Me.txtRotation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRotation.Location = New System.Drawing.Point(4, 300)
        Me.txtRotation.Name = "txtRotation"
        Me.txtRotation.Size = New System.Drawing.Size(183, 20)
        Me.txtRotation.TabIndex = 12
        '
        'txtZOffset
        '
        Me.txtZOffset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZOffset.Location = New System.Drawing.Point(154, 273)
        Me.txtZOffset.Name = "txtZOffset"
        Me.txtZOffset.Size = New System.Drawing.Size(35, 20)
        Me.txtZOffset.TabIndex = 11
        '
        'txtYOffset
        '
        Me.txtYOffset.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtYOffset.Location = New System.Drawing.Point(81, 273)
        Me.txtYOffset.Name = "txtYOffset"
        Me.txtYOffset.Size = New System.Drawing.Size(41, 20)
        Me.txtYOffset.TabIndex = 10
        '
        'btnOpenPart
        '
        Me.btnOpenPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpenPart.Image = CType(resources.GetObject("btnOpenPart.Image"), System.Drawing.Image)
        Me.btnOpenPart.Location = New System.Drawing.Point(159, 163)
        Me.btnOpenPart.Name = "btnOpenPart"
        Me.btnOpenPart.Size = New System.Drawing.Size(27, 27)
        Me.btnOpenPart.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnOpenPart, "Browse for Component")
        Me.btnOpenPart.UseVisualStyleBackColor = True
        '
        'txtFilename
        '
        Me.txtFilename.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilename.Location = New System.Drawing.Point(4, 165)
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.ReadOnly = True
        Me.txtFilename.Size = New System.Drawing.Size(152, 20)
        Me.txtFilename.TabIndex = 96
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.SplitContainerHorizontal)
        Me.Panel2.Location = New System.Drawing.Point(0, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(344, 561)
        Me.Panel2.TabIndex = 23
        '
        'SplitContainerHorizontal
        '
        Me.SplitContainerHorizontal.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainerHorizontal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerHorizontal.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerHorizontal.Name = "SplitContainerHorizontal"
        Me.SplitContainerHorizontal.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerHorizontal.Panel1
        '
        Me.SplitContainerHorizontal.Panel1.Controls.Add(Me.pbPreview)
        '
        'SplitContainerHorizontal.Panel2
        '
        Me.SplitContainerHorizontal.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainerHorizontal.Panel2.Controls.Add(Me.GroupPanel1)
        Me.SplitContainerHorizontal.Size = New System.Drawing.Size(344, 561)
        Me.SplitContainerHorizontal.SplitterDistance = 177
        Me.SplitContainerHorizontal.TabIndex = 23
        '
        'pbPreview
        '
        Me.pbPreview.BackColor = System.Drawing.Color.White
        Me.pbPreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbPreview.Image = CType(resources.GetObject("pbPreview.Image"), System.Drawing.Image)
        Me.pbPreview.InitialImage = CType(resources.GetObject("pbPreview.InitialImage"), System.Drawing.Image)
        Me.pbPreview.Location = New System.Drawing.Point(0, 0)
        Me.pbPreview.Name = "pbPreview"
        Me.pbPreview.Size = New System.Drawing.Size(344, 177)
        Me.pbPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbPreview.TabIndex = 11
        Me.pbPreview.TabStop = False
        '
        'GroupPanel1
        '
        Me.GroupPanel1.AutoScroll = True
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.GroupPanel1.Controls.Add(Me.SplitContainerVertical)
        Me.GroupPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel1.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(344, 380)
        '
        '
        '
        Me.GroupPanel1.Style.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.Style.BackColor2 = System.Drawing.Color.Transparent
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 23
        '
        'picReject
        '
        Me.picReject.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picReject.BackColor = System.Drawing.Color.Transparent
        Me.picReject.Image = CType(resources.GetObject("picReject.Image"), System.Drawing.Image)
        Me.picReject.Location = New System.Drawing.Point(323, 0)
        Me.picReject.Name = "picReject"
        Me.picReject.Size = New System.Drawing.Size(20, 20)
        Me.picReject.TabIndex = 44
        Me.picReject.TabStop = False
        '
        'picAccept
        '
        Me.picAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAccept.BackColor = System.Drawing.Color.Transparent
        Me.picAccept.Image = CType(resources.GetObject("picAccept.Image"), System.Drawing.Image)
        Me.picAccept.Location = New System.Drawing.Point(298, 0)
        Me.picAccept.Name = "picAccept"
        Me.picAccept.Size = New System.Drawing.Size(20, 20)
        Me.picAccept.TabIndex = 43
        Me.picAccept.TabStop = False
        '
        'btnAddNewCustomProp
        '
        Me.btnAddNewCustomProp.BackColor = System.Drawing.Color.Transparent
        Me.btnAddNewCustomProp.BackgroundImage = CType(resources.GetObject("btnAddNewCustomProp.BackgroundImage"), System.Drawing.Image)
        Me.btnAddNewCustomProp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAddNewCustomProp.FlatAppearance.BorderSize = 0
        Me.btnAddNewCustomProp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddNewCustomProp.Location = New System.Drawing.Point(2, 4)
        Me.btnAddNewCustomProp.Name = "btnAddNewCustomProp"
        Me.btnAddNewCustomProp.Size = New System.Drawing.Size(18, 18)
        Me.btnAddNewCustomProp.TabIndex = 45
        Me.btnAddNewCustomProp.UseVisualStyleBackColor = False
        '
        'btnDeleteCustomProp
        '
        Me.btnDeleteCustomProp.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteCustomProp.BackgroundImage = CType(resources.GetObject("btnDeleteCustomProp.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteCustomProp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDeleteCustomProp.FlatAppearance.BorderSize = 0
        Me.btnDeleteCustomProp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteCustomProp.Location = New System.Drawing.Point(25, 4)
        Me.btnDeleteCustomProp.Name = "btnDeleteCustomProp"
        Me.btnDeleteCustomProp.Size = New System.Drawing.Size(18, 18)
        Me.btnDeleteCustomProp.TabIndex = 46
        Me.btnDeleteCustomProp.UseVisualStyleBackColor = False
        '
        'btnEditProperty
        '
        Me.btnEditProperty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditProperty.BackgroundImage = CType(resources.GetObject("btnEditProperty.BackgroundImage"), System.Drawing.Image)
        Me.btnEditProperty.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnEditProperty.FlatAppearance.BorderSize = 0
        Me.btnEditProperty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditProperty.Location = New System.Drawing.Point(276, 2)
        Me.btnEditProperty.Name = "btnEditProperty"
        Me.btnEditProperty.Size = New System.Drawing.Size(18, 18)
        Me.btnEditProperty.TabIndex = 47
        Me.btnEditProperty.UseVisualStyleBackColor = True
        '
        'lblDeviceClass
        '
        Me.lblDeviceClass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDeviceClass.Location = New System.Drawing.Point(3, 57)
        Me.lblDeviceClass.Name = "lblDeviceClass"
        Me.lblDeviceClass.Size = New System.Drawing.Size(147, 21)
        Me.lblDeviceClass.TabIndex = 92
        Me.lblDeviceClass.Text = "Device Class"
        Me.lblDeviceClass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDeviceClass
        '
        Me.txtDeviceClass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDeviceClass.Location = New System.Drawing.Point(4, 57)
        Me.txtDeviceClass.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDeviceClass.Name = "txtDeviceClass"
        Me.txtDeviceClass.Size = New System.Drawing.Size(185, 20)
        Me.txtDeviceClass.TabIndex = 2
        '
        'ctlComponent
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.btnEditProperty)
        Me.Controls.Add(Me.btnDeleteCustomProp)
        Me.Controls.Add(Me.btnAddNewCustomProp)
        Me.Controls.Add(Me.picReject)
        Me.Controls.Add(Me.picAccept)
        Me.Controls.Add(Me.Panel2)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ctlComponent"
        Me.Size = New System.Drawing.Size(344, 612)
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerVertical.Panel1.ResumeLayout(False)
        Me.SplitContainerVertical.Panel2.ResumeLayout(False)
        Me.SplitContainerVertical.Panel2.PerformLayout()
        CType(Me.SplitContainerVertical, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerVertical.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.SplitContainerHorizontal.Panel1.ResumeLayout(False)
        Me.SplitContainerHorizontal.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerHorizontal.ResumeLayout(False)
        CType(Me.pbPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel1.ResumeLayout(False)
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtPackageName As System.Windows.Forms.TextBox
    Friend WithEvents txtPartNumber As System.Windows.Forms.TextBox
    Friend WithEvents cboBuildStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblPackageName As System.Windows.Forms.Label
    Friend WithEvents lblPartNumber As System.Windows.Forms.Label
    Friend WithEvents lblBuildStatus As System.Windows.Forms.Label
    Friend WithEvents lblInstances As System.Windows.Forms.Label
    Friend WithEvents txtInstances As System.Windows.Forms.TextBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents numHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents SplitContainerVertical As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picReject As System.Windows.Forms.PictureBox
    Friend WithEvents picAccept As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SplitContainerHorizontal As System.Windows.Forms.SplitContainer
    Friend WithEvents pbPreview As System.Windows.Forms.PictureBox
    Friend WithEvents btnOpenPart As System.Windows.Forms.Button
    Friend WithEvents txtFilename As System.Windows.Forms.TextBox
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents lblConfigName As System.Windows.Forms.Label
    Friend WithEvents lblOrientation As System.Windows.Forms.Label
    Friend WithEvents lblRefDes As System.Windows.Forms.Label
    Friend WithEvents lblRotation As System.Windows.Forms.Label
    Friend WithEvents lblOffsets As System.Windows.Forms.Label
    Friend WithEvents cbOrientation As System.Windows.Forms.ComboBox
    Friend WithEvents txtRDSeed As System.Windows.Forms.TextBox
    Friend WithEvents txtXOffset As System.Windows.Forms.TextBox
    Friend WithEvents txtRotation As System.Windows.Forms.TextBox
    Friend WithEvents txtZOffset As System.Windows.Forms.TextBox
    Friend WithEvents txtYOffset As System.Windows.Forms.TextBox
    Friend WithEvents cbConfigs As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddNewCustomProp As System.Windows.Forms.Button
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents btnDeleteCustomProp As System.Windows.Forms.Button
    Friend WithEvents btnEditProperty As System.Windows.Forms.Button
    Friend WithEvents lblDeviceClass As Label
    Friend WithEvents txtDeviceClass As TextBox
End Class
