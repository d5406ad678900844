<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlHole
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlHole))
        Me.txtAssPart = New System.Windows.Forms.TextBox()
        Me.numDiameter = New System.Windows.Forms.NumericUpDown()
        Me.numCptY = New System.Windows.Forms.NumericUpDown()
        Me.numCptX = New System.Windows.Forms.NumericUpDown()
        Me.lblHoleOwner = New System.Windows.Forms.Label()
        Me.cboHoleOwner = New System.Windows.Forms.ComboBox()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.lblAssPart = New System.Windows.Forms.Label()
        Me.lblHoleType = New System.Windows.Forms.Label()
        Me.lblHoleX = New System.Windows.Forms.Label()
        Me.cboHoleType = New System.Windows.Forms.ComboBox()
        Me.lblHoleY = New System.Windows.Forms.Label()
        Me.lblDiameter = New System.Windows.Forms.Label()
        Me.cboFilter = New System.Windows.Forms.ComboBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pnlEDMDLabel = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblEDMD = New System.Windows.Forms.Label()
        Me.lblChangeNote = New System.Windows.Forms.Label()
        Me.lblResponseNote = New System.Windows.Forms.Label()
        Me.lblExtrudeType = New System.Windows.Forms.Label()
        Me.lblCustomName = New System.Windows.Forms.Label()
        Me.lblZmax = New System.Windows.Forms.Label()
        Me.lblZmin = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlEDMDValues = New System.Windows.Forms.Panel()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.txtResponseNote = New System.Windows.Forms.TextBox()
        Me.txtChangeNote = New System.Windows.Forms.TextBox()
        Me.txtExtrudeType = New System.Windows.Forms.TextBox()
        Me.txtCustomName = New System.Windows.Forms.TextBox()
        Me.txtZmax = New System.Windows.Forms.TextBox()
        Me.txtZmin = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picReject = New System.Windows.Forms.PictureBox()
        Me.picAccept = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.numDiameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCptY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCptX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlEDMDLabel.SuspendLayout()
        Me.pnlEDMDValues.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtAssPart
        '
        Me.txtAssPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAssPart.Enabled = False
        Me.txtAssPart.Location = New System.Drawing.Point(4, 88)
        Me.txtAssPart.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAssPart.Name = "txtAssPart"
        Me.txtAssPart.Size = New System.Drawing.Size(123, 20)
        Me.txtAssPart.TabIndex = 52
        Me.txtAssPart.TabStop = False
        '
        'numDiameter
        '
        Me.numDiameter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numDiameter.DecimalPlaces = 4
        Me.numDiameter.Location = New System.Drawing.Point(4, 60)
        Me.numDiameter.Margin = New System.Windows.Forms.Padding(4)
        Me.numDiameter.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numDiameter.Name = "numDiameter"
        Me.numDiameter.Size = New System.Drawing.Size(123, 20)
        Me.numDiameter.TabIndex = 2
        Me.numDiameter.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'numCptY
        '
        Me.numCptY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numCptY.DecimalPlaces = 4
        Me.numCptY.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.numCptY.Location = New System.Drawing.Point(4, 32)
        Me.numCptY.Margin = New System.Windows.Forms.Padding(4)
        Me.numCptY.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numCptY.Minimum = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.numCptY.Name = "numCptY"
        Me.numCptY.Size = New System.Drawing.Size(123, 20)
        Me.numCptY.TabIndex = 1
        '
        'numCptX
        '
        Me.numCptX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numCptX.DecimalPlaces = 4
        Me.numCptX.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.numCptX.Location = New System.Drawing.Point(4, 4)
        Me.numCptX.Margin = New System.Windows.Forms.Padding(4)
        Me.numCptX.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numCptX.Minimum = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.numCptX.Name = "numCptX"
        Me.numCptX.Size = New System.Drawing.Size(123, 20)
        Me.numCptX.TabIndex = 0
        '
        'lblHoleOwner
        '
        Me.lblHoleOwner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHoleOwner.AutoEllipsis = True
        Me.lblHoleOwner.Location = New System.Drawing.Point(2, 148)
        Me.lblHoleOwner.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHoleOwner.Name = "lblHoleOwner"
        Me.lblHoleOwner.Size = New System.Drawing.Size(124, 21)
        Me.lblHoleOwner.TabIndex = 48
        Me.lblHoleOwner.Text = "Hole Owner"
        '
        'cboHoleOwner
        '
        Me.cboHoleOwner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboHoleOwner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHoleOwner.FormattingEnabled = True
        Me.cboHoleOwner.Items.AddRange(New Object() {"ECAD", "MCAD", "UNOWNED"})
        Me.cboHoleOwner.Location = New System.Drawing.Point(4, 145)
        Me.cboHoleOwner.Margin = New System.Windows.Forms.Padding(4)
        Me.cboHoleOwner.Name = "cboHoleOwner"
        Me.cboHoleOwner.Size = New System.Drawing.Size(123, 21)
        Me.cboHoleOwner.TabIndex = 4
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoEllipsis = True
        Me.lblFilter.Location = New System.Drawing.Point(2, 177)
        Me.lblFilter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(124, 21)
        Me.lblFilter.TabIndex = 38
        Me.lblFilter.Text = "Filter Status"
        '
        'lblAssPart
        '
        Me.lblAssPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAssPart.AutoEllipsis = True
        Me.lblAssPart.Location = New System.Drawing.Point(2, 91)
        Me.lblAssPart.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAssPart.Name = "lblAssPart"
        Me.lblAssPart.Size = New System.Drawing.Size(124, 21)
        Me.lblAssPart.TabIndex = 46
        Me.lblAssPart.Text = "Associated Part"
        '
        'lblHoleType
        '
        Me.lblHoleType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHoleType.AutoEllipsis = True
        Me.lblHoleType.Location = New System.Drawing.Point(2, 119)
        Me.lblHoleType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHoleType.Name = "lblHoleType"
        Me.lblHoleType.Size = New System.Drawing.Size(124, 21)
        Me.lblHoleType.TabIndex = 39
        Me.lblHoleType.Text = "Hole Type"
        '
        'lblHoleX
        '
        Me.lblHoleX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHoleX.AutoEllipsis = True
        Me.lblHoleX.Location = New System.Drawing.Point(2, 7)
        Me.lblHoleX.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHoleX.Name = "lblHoleX"
        Me.lblHoleX.Size = New System.Drawing.Size(124, 21)
        Me.lblHoleX.TabIndex = 40
        Me.lblHoleX.Text = "X Value (in/1000)"
        '
        'cboHoleType
        '
        Me.cboHoleType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboHoleType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHoleType.FormattingEnabled = True
        Me.cboHoleType.Items.AddRange(New Object() {"MTG", "PIN", "TOOL", "VIA", "OTHER"})
        Me.cboHoleType.Location = New System.Drawing.Point(4, 116)
        Me.cboHoleType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboHoleType.Name = "cboHoleType"
        Me.cboHoleType.Size = New System.Drawing.Size(123, 21)
        Me.cboHoleType.TabIndex = 3
        '
        'lblHoleY
        '
        Me.lblHoleY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHoleY.AutoEllipsis = True
        Me.lblHoleY.Location = New System.Drawing.Point(2, 34)
        Me.lblHoleY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHoleY.Name = "lblHoleY"
        Me.lblHoleY.Size = New System.Drawing.Size(124, 21)
        Me.lblHoleY.TabIndex = 41
        Me.lblHoleY.Text = "Y Value (in/1000)"
        '
        'lblDiameter
        '
        Me.lblDiameter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDiameter.AutoEllipsis = True
        Me.lblDiameter.Location = New System.Drawing.Point(2, 62)
        Me.lblDiameter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDiameter.Name = "lblDiameter"
        Me.lblDiameter.Size = New System.Drawing.Size(124, 21)
        Me.lblDiameter.TabIndex = 42
        Me.lblDiameter.Text = "Diameter (in/1000)"
        '
        'cboFilter
        '
        Me.cboFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"Filtered In", "Filtered Out"})
        Me.cboFilter.Location = New System.Drawing.Point(4, 174)
        Me.cboFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(123, 21)
        Me.cboFilter.TabIndex = 5
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pnlEDMDLabel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblExtrudeType)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblZmax)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblZmin)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblHoleX)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDiameter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblHoleY)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblHoleType)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblAssPart)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblHoleOwner)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFilter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblCustomName)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlEDMDValues)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtExtrudeType)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numCptX)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtZmax)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboFilter)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboHoleOwner)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtZmin)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtAssPart)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboHoleType)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numCptY)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numDiameter)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtCustomName)
        Me.SplitContainer1.Size = New System.Drawing.Size(262, 550)
        Me.SplitContainer1.SplitterDistance = 131
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 53
        '
        'pnlEDMDLabel
        '
        Me.pnlEDMDLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEDMDLabel.Controls.Add(Me.lblStatus)
        Me.pnlEDMDLabel.Controls.Add(Me.lblEDMD)
        Me.pnlEDMDLabel.Controls.Add(Me.lblChangeNote)
        Me.pnlEDMDLabel.Controls.Add(Me.lblResponseNote)
        Me.pnlEDMDLabel.Location = New System.Drawing.Point(1, 297)
        Me.pnlEDMDLabel.Name = "pnlEDMDLabel"
        Me.pnlEDMDLabel.Size = New System.Drawing.Size(123, 233)
        Me.pnlEDMDLabel.TabIndex = 57
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoEllipsis = True
        Me.lblStatus.Location = New System.Drawing.Point(3, 40)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(116, 21)
        Me.lblStatus.TabIndex = 56
        Me.lblStatus.Text = "Status"
        '
        'lblEDMD
        '
        Me.lblEDMD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEDMD.AutoEllipsis = True
        Me.lblEDMD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEDMD.Location = New System.Drawing.Point(0, 10)
        Me.lblEDMD.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEDMD.Name = "lblEDMD"
        Me.lblEDMD.Size = New System.Drawing.Size(116, 21)
        Me.lblEDMD.TabIndex = 55
        Me.lblEDMD.Text = "EDMD Info:"
        '
        'lblChangeNote
        '
        Me.lblChangeNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChangeNote.AutoEllipsis = True
        Me.lblChangeNote.Location = New System.Drawing.Point(3, 78)
        Me.lblChangeNote.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChangeNote.Name = "lblChangeNote"
        Me.lblChangeNote.Size = New System.Drawing.Size(116, 21)
        Me.lblChangeNote.TabIndex = 53
        Me.lblChangeNote.Text = "Change Note"
        '
        'lblResponseNote
        '
        Me.lblResponseNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResponseNote.AutoEllipsis = True
        Me.lblResponseNote.Location = New System.Drawing.Point(3, 156)
        Me.lblResponseNote.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResponseNote.Name = "lblResponseNote"
        Me.lblResponseNote.Size = New System.Drawing.Size(116, 21)
        Me.lblResponseNote.TabIndex = 54
        Me.lblResponseNote.Text = "Response Note"
        '
        'lblExtrudeType
        '
        Me.lblExtrudeType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExtrudeType.AutoEllipsis = True
        Me.lblExtrudeType.Location = New System.Drawing.Point(2, 206)
        Me.lblExtrudeType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblExtrudeType.Name = "lblExtrudeType"
        Me.lblExtrudeType.Size = New System.Drawing.Size(124, 21)
        Me.lblExtrudeType.TabIndex = 56
        Me.lblExtrudeType.Text = "Extrude Type"
        '
        'lblCustomName
        '
        Me.lblCustomName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCustomName.AutoEllipsis = True
        Me.lblCustomName.Location = New System.Drawing.Point(2, 236)
        Me.lblCustomName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCustomName.Name = "lblCustomName"
        Me.lblCustomName.Size = New System.Drawing.Size(124, 21)
        Me.lblCustomName.TabIndex = 58
        Me.lblCustomName.Text = "Custom Name"
        '
        'lblZmax
        '
        Me.lblZmax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZmax.AutoEllipsis = True
        Me.lblZmax.Location = New System.Drawing.Point(2, 264)
        Me.lblZmax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZmax.Name = "lblZmax"
        Me.lblZmax.Size = New System.Drawing.Size(124, 21)
        Me.lblZmax.TabIndex = 54
        Me.lblZmax.Text = "Z max (mm)"
        '
        'lblZmin
        '
        Me.lblZmin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZmin.AutoEllipsis = True
        Me.lblZmin.Location = New System.Drawing.Point(2, 235)
        Me.lblZmin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZmin.Name = "lblZmin"
        Me.lblZmin.Size = New System.Drawing.Size(124, 21)
        Me.lblZmin.TabIndex = 53
        Me.lblZmin.Text = "Z min (mm)"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(130, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 550)
        Me.Panel1.TabIndex = 49
        '
        'pnlEDMDValues
        '
        Me.pnlEDMDValues.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEDMDValues.Controls.Add(Me.txtStatus)
        Me.pnlEDMDValues.Controls.Add(Me.txtResponseNote)
        Me.pnlEDMDValues.Controls.Add(Me.txtChangeNote)
        Me.pnlEDMDValues.Location = New System.Drawing.Point(0, 297)
        Me.pnlEDMDValues.Name = "pnlEDMDValues"
        Me.pnlEDMDValues.Size = New System.Drawing.Size(137, 233)
        Me.pnlEDMDValues.TabIndex = 56
        '
        'txtStatus
        '
        Me.txtStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStatus.Location = New System.Drawing.Point(4, 38)
        Me.txtStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(123, 20)
        Me.txtStatus.TabIndex = 35
        '
        'txtResponseNote
        '
        Me.txtResponseNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResponseNote.Location = New System.Drawing.Point(4, 156)
        Me.txtResponseNote.Margin = New System.Windows.Forms.Padding(4)
        Me.txtResponseNote.Multiline = True
        Me.txtResponseNote.Name = "txtResponseNote"
        Me.txtResponseNote.ReadOnly = True
        Me.txtResponseNote.Size = New System.Drawing.Size(123, 73)
        Me.txtResponseNote.TabIndex = 34
        '
        'txtChangeNote
        '
        Me.txtChangeNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChangeNote.Location = New System.Drawing.Point(3, 75)
        Me.txtChangeNote.Margin = New System.Windows.Forms.Padding(4)
        Me.txtChangeNote.Multiline = True
        Me.txtChangeNote.Name = "txtChangeNote"
        Me.txtChangeNote.ReadOnly = True
        Me.txtChangeNote.Size = New System.Drawing.Size(123, 73)
        Me.txtChangeNote.TabIndex = 33
        '
        'txtExtrudeType
        '
        Me.txtExtrudeType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExtrudeType.Enabled = False
        Me.txtExtrudeType.Location = New System.Drawing.Point(4, 203)
        Me.txtExtrudeType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExtrudeType.Name = "txtExtrudeType"
        Me.txtExtrudeType.Size = New System.Drawing.Size(123, 20)
        Me.txtExtrudeType.TabIndex = 55
        '
        'txtCustomName
        '
        Me.txtCustomName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustomName.Enabled = True
        Me.txtCustomName.Location = New System.Drawing.Point(4, 233)
        Me.txtCustomName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustomName.Name = "txtCustomName"
        Me.txtCustomName.Size = New System.Drawing.Size(123, 20)
        Me.txtCustomName.TabIndex = 57
        '
        'txtZmax
        '
        Me.txtZmax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZmax.Enabled = False
        Me.txtZmax.Location = New System.Drawing.Point(4, 260)
        Me.txtZmax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtZmax.Name = "txtZmax"
        Me.txtZmax.Size = New System.Drawing.Size(123, 20)
        Me.txtZmax.TabIndex = 52
        '
        'txtZmin
        '
        Me.txtZmin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZmin.Enabled = False
        Me.txtZmin.Location = New System.Drawing.Point(5, 232)
        Me.txtZmin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtZmin.Name = "txtZmin"
        Me.txtZmin.Size = New System.Drawing.Size(123, 20)
        Me.txtZmin.TabIndex = 51
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Location = New System.Drawing.Point(0, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(262, 550)
        Me.Panel2.TabIndex = 54
        '
        'picReject
        '
        Me.picReject.BackColor = System.Drawing.Color.Transparent
        Me.picReject.Image = CType(resources.GetObject("picReject.Image"), System.Drawing.Image)
        Me.picReject.Location = New System.Drawing.Point(25, 0)
        Me.picReject.Name = "picReject"
        Me.picReject.Size = New System.Drawing.Size(20, 20)
        Me.picReject.TabIndex = 56
        Me.picReject.TabStop = False
        '
        'picAccept
        '
        Me.picAccept.BackColor = System.Drawing.Color.Transparent
        Me.picAccept.Image = CType(resources.GetObject("picAccept.Image"), System.Drawing.Image)
        Me.picAccept.Location = New System.Drawing.Point(0, 0)
        Me.picAccept.Name = "picAccept"
        Me.picAccept.Size = New System.Drawing.Size(20, 20)
        Me.picAccept.TabIndex = 55
        Me.picAccept.TabStop = False
        '
        'ctlHole
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.picReject)
        Me.Controls.Add(Me.picAccept)
        Me.Controls.Add(Me.Panel2)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ctlHole"
        Me.Size = New System.Drawing.Size(262, 576)
        CType(Me.numDiameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCptY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCptX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlEDMDLabel.ResumeLayout(False)
        Me.pnlEDMDValues.ResumeLayout(False)
        Me.pnlEDMDValues.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtAssPart As System.Windows.Forms.TextBox
    Friend WithEvents numDiameter As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCptY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCptX As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblHoleOwner As System.Windows.Forms.Label
    Friend WithEvents cboHoleOwner As System.Windows.Forms.ComboBox
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents lblCustomName As System.Windows.Forms.Label
    Friend WithEvents lblAssPart As System.Windows.Forms.Label
    Friend WithEvents lblHoleType As System.Windows.Forms.Label
    Friend WithEvents lblHoleX As System.Windows.Forms.Label
    Friend WithEvents cboHoleType As System.Windows.Forms.ComboBox
    Friend WithEvents lblHoleY As System.Windows.Forms.Label
    Friend WithEvents lblDiameter As System.Windows.Forms.Label
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents picReject As System.Windows.Forms.PictureBox
    Friend WithEvents picAccept As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblExtrudeType As Label
    Friend WithEvents lblZmax As Label
    Friend WithEvents lblZmin As Label
    Friend WithEvents txtExtrudeType As TextBox
    Friend WithEvents txtCustomName As TextBox
    Friend WithEvents txtZmax As TextBox
    Friend WithEvents txtZmin As TextBox
    Friend WithEvents pnlEDMDValues As Panel
    Friend WithEvents txtStatus As TextBox
    Friend WithEvents txtResponseNote As TextBox
    Friend WithEvents txtChangeNote As TextBox
    Friend WithEvents pnlEDMDLabel As Panel
    Friend WithEvents lblStatus As Label
    Friend WithEvents lblEDMD As Label
    Friend WithEvents lblChangeNote As Label
    Friend WithEvents lblResponseNote As Label
End Class
