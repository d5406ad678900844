<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlOutline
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlOutline))
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.lblSide = New System.Windows.Forms.Label()
        Me.cboSide = New System.Windows.Forms.ComboBox()
        Me.cboOwner = New System.Windows.Forms.ComboBox()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.lblIdentifier = New System.Windows.Forms.Label()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.txtIdentifier = New System.Windows.Forms.TextBox()
        Me.cboFilter = New System.Windows.Forms.ComboBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblZmaxDef = New System.Windows.Forms.Label()
        Me.lblZminDef = New System.Windows.Forms.Label()
        Me.lblZmax = New System.Windows.Forms.Label()
        Me.lblZmin = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtZmaxDef = New System.Windows.Forms.TextBox()
        Me.txtZminDef = New System.Windows.Forms.TextBox()
        Me.pnlEDMDLabel = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblEDMD = New System.Windows.Forms.Label()
        Me.lblChangeNote = New System.Windows.Forms.Label()
        Me.lblResponseNote = New System.Windows.Forms.Label()
        Me.pnlEDMDValues = New System.Windows.Forms.Panel()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.txtResponseNote = New System.Windows.Forms.TextBox()
        Me.txtChangeNote = New System.Windows.Forms.TextBox()
        Me.txtZmax = New System.Windows.Forms.TextBox()
        Me.txtZmin = New System.Windows.Forms.TextBox()
        Me.numHeight = New System.Windows.Forms.NumericUpDown()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picReject = New System.Windows.Forms.PictureBox()
        Me.picAccept = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHeight
        '
        Me.lblHeight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHeight.AutoEllipsis = True
        Me.lblHeight.Location = New System.Drawing.Point(2, 91)
        Me.lblHeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(123, 21)
        Me.lblHeight.TabIndex = 45
        Me.lblHeight.Text = "Thickness (in/1000)"
        '
        'lblSide
        '
        Me.lblSide.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSide.AutoEllipsis = True
        Me.lblSide.Location = New System.Drawing.Point(2, 119)
        Me.lblSide.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSide.Name = "lblSide"
        Me.lblSide.Size = New System.Drawing.Size(123, 21)
        Me.lblSide.TabIndex = 43
        Me.lblSide.Text = "Board Side"
        '
        'cboSide
        '
        Me.cboSide.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSide.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSide.FormattingEnabled = True
        Me.cboSide.Location = New System.Drawing.Point(4, 118)
        Me.cboSide.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSide.Name = "cboSide"
        Me.cboSide.Size = New System.Drawing.Size(124, 21)
        Me.cboSide.TabIndex = 2
        '
        'cboOwner
        '
        Me.cboOwner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboOwner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOwner.FormattingEnabled = True
        Me.cboOwner.Items.AddRange(New Object() {"ECAD", "MCAD", "Unowned"})
        Me.cboOwner.Location = New System.Drawing.Point(4, 32)
        Me.cboOwner.Margin = New System.Windows.Forms.Padding(4)
        Me.cboOwner.Name = "cboOwner"
        Me.cboOwner.Size = New System.Drawing.Size(124, 21)
        Me.cboOwner.TabIndex = 1
        '
        'lblOwner
        '
        Me.lblOwner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOwner.AutoEllipsis = True
        Me.lblOwner.Location = New System.Drawing.Point(2, 35)
        Me.lblOwner.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(123, 21)
        Me.lblOwner.TabIndex = 40
        Me.lblOwner.Text = "Owner"
        '
        'lblIdentifier
        '
        Me.lblIdentifier.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIdentifier.AutoEllipsis = True
        Me.lblIdentifier.Location = New System.Drawing.Point(2, 7)
        Me.lblIdentifier.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIdentifier.Name = "lblIdentifier"
        Me.lblIdentifier.Size = New System.Drawing.Size(123, 21)
        Me.lblIdentifier.TabIndex = 38
        Me.lblIdentifier.Text = "Name"
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoEllipsis = True
        Me.lblFilter.Location = New System.Drawing.Point(2, 65)
        Me.lblFilter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(123, 21)
        Me.lblFilter.TabIndex = 39
        Me.lblFilter.Text = "Filter Status"
        '
        'txtIdentifier
        '
        Me.txtIdentifier.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIdentifier.Location = New System.Drawing.Point(4, 4)
        Me.txtIdentifier.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIdentifier.Name = "txtIdentifier"
        Me.txtIdentifier.Size = New System.Drawing.Size(124, 20)
        Me.txtIdentifier.TabIndex = 0
        '
        'cboFilter
        '
        Me.cboFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"Filtered In", "Filtered Out"})
        Me.cboFilter.Location = New System.Drawing.Point(4, 61)
        Me.cboFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(124, 21)
        Me.cboFilter.TabIndex = 3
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblZmaxDef)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblZminDef)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblZmax)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblZmin)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblIdentifier)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFilter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblHeight)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblOwner)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblSide)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlEDMDValues)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtZmaxDef)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtZminDef)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtZmax)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtZmin)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numHeight)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtIdentifier)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboFilter)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboSide)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboOwner)
        Me.SplitContainer1.Size = New System.Drawing.Size(260, 311)
        Me.SplitContainer1.SplitterDistance = 130
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 46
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
        'lblZmaxDef
        '
        Me.lblZmaxDef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZmaxDef.AutoEllipsis = True
        Me.lblZmaxDef.Location = New System.Drawing.Point(3, 175)
        Me.lblZmaxDef.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZmaxDef.Name = "lblZmaxDef"
        Me.lblZmaxDef.Size = New System.Drawing.Size(123, 21)
        Me.lblZmaxDef.TabIndex = 50
        Me.lblZmaxDef.Text = "End Definition"
        '
        'lblZminDef
        '
        Me.lblZminDef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZminDef.AutoEllipsis = True
        Me.lblZminDef.Location = New System.Drawing.Point(3, 147)
        Me.lblZminDef.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZminDef.Name = "lblZminDef"
        Me.lblZminDef.Size = New System.Drawing.Size(123, 21)
        Me.lblZminDef.TabIndex = 49
        Me.lblZminDef.Text = "Start Definition"
        '
        'lblZmax
        '
        Me.lblZmax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZmax.AutoEllipsis = True
        Me.lblZmax.Location = New System.Drawing.Point(2, 231)
        Me.lblZmax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZmax.Name = "lblZmax"
        Me.lblZmax.Size = New System.Drawing.Size(123, 21)
        Me.lblZmax.TabIndex = 48
        Me.lblZmax.Text = "End Height (mm)"
        '
        'lblZmin
        '
        Me.lblZmin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZmin.AutoEllipsis = True
        Me.lblZmin.Location = New System.Drawing.Point(2, 203)
        Me.lblZmin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZmin.Name = "lblZmin"
        Me.lblZmin.Size = New System.Drawing.Size(123, 21)
        Me.lblZmin.TabIndex = 47
        Me.lblZmin.Text = "Start Height (mm)"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(129, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 311)
        Me.Panel1.TabIndex = 46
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
        'txtZmaxDef
        '
        Me.txtZmaxDef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZmaxDef.Enabled = False
        Me.txtZmaxDef.Location = New System.Drawing.Point(4, 172)
        Me.txtZmaxDef.Margin = New System.Windows.Forms.Padding(4)
        Me.txtZmaxDef.Name = "txtZmaxDef"
        Me.txtZmaxDef.Size = New System.Drawing.Size(124, 20)
        Me.txtZmaxDef.TabIndex = 49
        '
        'txtZminDef
        '
        Me.txtZminDef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZminDef.Enabled = False
        Me.txtZminDef.Location = New System.Drawing.Point(4, 144)
        Me.txtZminDef.Margin = New System.Windows.Forms.Padding(4)
        Me.txtZminDef.Name = "txtZminDef"
        Me.txtZminDef.Size = New System.Drawing.Size(124, 20)
        Me.txtZminDef.TabIndex = 48
        '
        'txtZmax
        '
        Me.txtZmax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZmax.Enabled = False
        Me.txtZmax.Location = New System.Drawing.Point(4, 228)
        Me.txtZmax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtZmax.Name = "txtZmax"
        Me.txtZmax.Size = New System.Drawing.Size(124, 20)
        Me.txtZmax.TabIndex = 47
        '
        'txtZmin
        '
        Me.txtZmin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZmin.Enabled = False
        Me.txtZmin.Location = New System.Drawing.Point(4, 200)
        Me.txtZmin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtZmin.Name = "txtZmin"
        Me.txtZmin.Size = New System.Drawing.Size(124, 20)
        Me.txtZmin.TabIndex = 46
        '
        'numHeight
        '
        Me.numHeight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numHeight.DecimalPlaces = 4
        Me.numHeight.Location = New System.Drawing.Point(4, 91)
        Me.numHeight.Margin = New System.Windows.Forms.Padding(4)
        Me.numHeight.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numHeight.Name = "numHeight"
        Me.numHeight.Size = New System.Drawing.Size(124, 20)
        Me.numHeight.TabIndex = 45
        Me.numHeight.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Location = New System.Drawing.Point(0, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(260, 311)
        Me.Panel2.TabIndex = 47
        '
        'picReject
        '
        Me.picReject.BackColor = System.Drawing.Color.Transparent
        Me.picReject.Image = CType(resources.GetObject("picReject.Image"), System.Drawing.Image)
        Me.picReject.Location = New System.Drawing.Point(25, 0)
        Me.picReject.Name = "picReject"
        Me.picReject.Size = New System.Drawing.Size(20, 20)
        Me.picReject.TabIndex = 49
        Me.picReject.TabStop = False
        '
        'picAccept
        '
        Me.picAccept.BackColor = System.Drawing.Color.Transparent
        Me.picAccept.Image = CType(resources.GetObject("picAccept.Image"), System.Drawing.Image)
        Me.picAccept.Location = New System.Drawing.Point(0, 0)
        Me.picAccept.Name = "picAccept"
        Me.picAccept.Size = New System.Drawing.Size(20, 20)
        Me.picAccept.TabIndex = 48
        Me.picAccept.TabStop = False
        '
        'ctlOutline
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.picReject)
        Me.Controls.Add(Me.picAccept)
        Me.Controls.Add(Me.Panel2)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ctlOutline"
        Me.Size = New System.Drawing.Size(260, 357)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents lblSide As System.Windows.Forms.Label
    Friend WithEvents cboSide As System.Windows.Forms.ComboBox
    Friend WithEvents cboOwner As System.Windows.Forms.ComboBox
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents lblIdentifier As System.Windows.Forms.Label
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents txtIdentifier As System.Windows.Forms.TextBox
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents numHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents picReject As System.Windows.Forms.PictureBox
    Friend WithEvents picAccept As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblZmax As System.Windows.Forms.Label
    Friend WithEvents lblZmin As System.Windows.Forms.Label
    Friend WithEvents txtZmax As System.Windows.Forms.TextBox
    Friend WithEvents txtZmin As System.Windows.Forms.TextBox
    Friend WithEvents lblZmaxDef As System.Windows.Forms.Label
    Friend WithEvents lblZminDef As System.Windows.Forms.Label
    Friend WithEvents txtZmaxDef As System.Windows.Forms.TextBox
    Friend WithEvents txtZminDef As System.Windows.Forms.TextBox
    Friend WithEvents pnlEDMDValues As System.Windows.Forms.Panel
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtResponseNote As System.Windows.Forms.TextBox
    Friend WithEvents txtChangeNote As System.Windows.Forms.TextBox
    Friend WithEvents pnlEDMDLabel As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblEDMD As System.Windows.Forms.Label
    Friend WithEvents lblChangeNote As System.Windows.Forms.Label
    Friend WithEvents lblResponseNote As System.Windows.Forms.Label

End Class
