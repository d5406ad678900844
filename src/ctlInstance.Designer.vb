<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlInstance
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlInstance))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.lblHeight = New System.Windows.Forms.Label
        Me.lblConfig = New System.Windows.Forms.Label
        Me.pnlEDMDLabel = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblEDMD = New System.Windows.Forms.Label
        Me.lblChangeNote = New System.Windows.Forms.Label
        Me.lblResponseNote = New System.Windows.Forms.Label
        Me.lblCptZ = New System.Windows.Forms.Label
        Me.lblLayer = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblPartNumber = New System.Windows.Forms.Label
        Me.lblRefDes = New System.Windows.Forms.Label
        Me.lblOffset = New System.Windows.Forms.Label
        Me.lblCptY = New System.Windows.Forms.Label
        Me.lblFilter = New System.Windows.Forms.Label
        Me.lblCptX = New System.Windows.Forms.Label
        Me.lblSide = New System.Windows.Forms.Label
        Me.lblPlacement = New System.Windows.Forms.Label
        Me.lblAngle = New System.Windows.Forms.Label
        Me.lblOwner = New System.Windows.Forms.Label
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.cboConfig = New System.Windows.Forms.ComboBox
        Me.pnlEDMDValues = New System.Windows.Forms.Panel
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.txtResponseNote = New System.Windows.Forms.TextBox
        Me.txtChangeNote = New System.Windows.Forms.TextBox
        Me.txtCptZ = New System.Windows.Forms.TextBox
        Me.numOffset = New System.Windows.Forms.NumericUpDown
        Me.cboLayer = New System.Windows.Forms.ComboBox
        Me.numCptY = New System.Windows.Forms.NumericUpDown
        Me.numCptX = New System.Windows.Forms.NumericUpDown
        Me.numAngle = New System.Windows.Forms.NumericUpDown
        Me.cboSide = New System.Windows.Forms.ComboBox
        Me.cboOwner = New System.Windows.Forms.ComboBox
        Me.txtPartNumber = New System.Windows.Forms.TextBox
        Me.txtRefDes = New System.Windows.Forms.TextBox
        Me.cboFilter = New System.Windows.Forms.ComboBox
        Me.cboPlacement = New System.Windows.Forms.ComboBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picReject = New System.Windows.Forms.PictureBox
        Me.picAccept = New System.Windows.Forms.PictureBox
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlEDMDLabel.SuspendLayout()
        Me.pnlEDMDValues.SuspendLayout()
        CType(Me.numOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCptY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCptX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 10)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblHeight)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblConfig)
        Me.SplitContainer1.Panel1.Controls.Add(Me.pnlEDMDLabel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblCptZ)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblLayer)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblPartNumber)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblRefDes)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblOffset)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblCptY)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFilter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblCptX)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblSide)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblPlacement)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblAngle)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblOwner)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtHeight)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboConfig)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlEDMDValues)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtCptZ)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numOffset)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboLayer)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numCptY)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numCptX)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numAngle)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboSide)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboOwner)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtPartNumber)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtRefDes)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboFilter)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboPlacement)
        Me.SplitContainer1.Size = New System.Drawing.Size(250, 670)
        Me.SplitContainer1.SplitterDistance = 118
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 31
        '
        'lblHeight
        '
        Me.lblHeight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHeight.AutoEllipsis = True
        Me.lblHeight.Location = New System.Drawing.Point(3, 333)
        Me.lblHeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(109, 21)
        Me.lblHeight.TabIndex = 42
        Me.lblHeight.Text = "Height (mm)"
        Me.lblHeight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConfig
        '
        Me.lblConfig.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConfig.AutoEllipsis = True
        Me.lblConfig.Location = New System.Drawing.Point(3, 360)
        Me.lblConfig.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblConfig.Name = "lblConfig"
        Me.lblConfig.Size = New System.Drawing.Size(109, 21)
        Me.lblConfig.TabIndex = 44
        Me.lblConfig.Text = "SOLIDWORKS configuration"
        Me.lblConfig.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlEDMDLabel
        '
        Me.pnlEDMDLabel.Controls.Add(Me.lblStatus)
        Me.pnlEDMDLabel.Controls.Add(Me.lblEDMD)
        Me.pnlEDMDLabel.Controls.Add(Me.lblChangeNote)
        Me.pnlEDMDLabel.Controls.Add(Me.lblResponseNote)
        Me.pnlEDMDLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlEDMDLabel.Location = New System.Drawing.Point(0, 400)
        Me.pnlEDMDLabel.Name = "pnlEDMDLabel"
        Me.pnlEDMDLabel.Size = New System.Drawing.Size(117, 270)
        Me.pnlEDMDLabel.TabIndex = 41
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoEllipsis = True
        Me.lblStatus.Location = New System.Drawing.Point(3, 40)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(115, 21)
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
        Me.lblEDMD.Size = New System.Drawing.Size(115, 21)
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
        Me.lblChangeNote.Size = New System.Drawing.Size(115, 21)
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
        Me.lblResponseNote.Size = New System.Drawing.Size(115, 21)
        Me.lblResponseNote.TabIndex = 54
        Me.lblResponseNote.Text = "Response Note"
        '
        'lblCptZ
        '
        Me.lblCptZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCptZ.AutoEllipsis = True
        Me.lblCptZ.Location = New System.Drawing.Point(2, 252)
        Me.lblCptZ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCptZ.Name = "lblCptZ"
        Me.lblCptZ.Size = New System.Drawing.Size(114, 21)
        Me.lblCptZ.TabIndex = 40
        Me.lblCptZ.Text = "Z Value (mm)"
        Me.lblCptZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLayer
        '
        Me.lblLayer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLayer.AutoEllipsis = True
        Me.lblLayer.Location = New System.Drawing.Point(2, 170)
        Me.lblLayer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLayer.Name = "lblLayer"
        Me.lblLayer.Size = New System.Drawing.Size(114, 21)
        Me.lblLayer.TabIndex = 39
        Me.lblLayer.Text = "Layer"
        Me.lblLayer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(117, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 670)
        Me.Panel1.TabIndex = 38
        '
        'lblPartNumber
        '
        Me.lblPartNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPartNumber.AutoEllipsis = True
        Me.lblPartNumber.Location = New System.Drawing.Point(2, 4)
        Me.lblPartNumber.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPartNumber.Name = "lblPartNumber"
        Me.lblPartNumber.Size = New System.Drawing.Size(118, 21)
        Me.lblPartNumber.TabIndex = 28
        Me.lblPartNumber.Text = "Part Number"
        Me.lblPartNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRefDes
        '
        Me.lblRefDes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRefDes.AutoEllipsis = True
        Me.lblRefDes.Location = New System.Drawing.Point(2, 31)
        Me.lblRefDes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRefDes.Name = "lblRefDes"
        Me.lblRefDes.Size = New System.Drawing.Size(118, 21)
        Me.lblRefDes.TabIndex = 29
        Me.lblRefDes.Text = "Ref. Des."
        Me.lblRefDes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOffset
        '
        Me.lblOffset.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOffset.AutoEllipsis = True
        Me.lblOffset.Location = New System.Drawing.Point(4, 279)
        Me.lblOffset.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOffset.Name = "lblOffset"
        Me.lblOffset.Size = New System.Drawing.Size(118, 21)
        Me.lblOffset.TabIndex = 36
        Me.lblOffset.Text = "Offset (mm)"
        Me.lblOffset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCptY
        '
        Me.lblCptY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCptY.AutoEllipsis = True
        Me.lblCptY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCptY.Location = New System.Drawing.Point(2, 225)
        Me.lblCptY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCptY.Name = "lblCptY"
        Me.lblCptY.Size = New System.Drawing.Size(118, 21)
        Me.lblCptY.TabIndex = 35
        Me.lblCptY.Text = "Y Value (mm)"
        Me.lblCptY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoEllipsis = True
        Me.lblFilter.Location = New System.Drawing.Point(2, 58)
        Me.lblFilter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(118, 21)
        Me.lblFilter.TabIndex = 30
        Me.lblFilter.Text = "Filter Status"
        Me.lblFilter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCptX
        '
        Me.lblCptX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCptX.AutoEllipsis = True
        Me.lblCptX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCptX.Location = New System.Drawing.Point(2, 198)
        Me.lblCptX.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCptX.Name = "lblCptX"
        Me.lblCptX.Size = New System.Drawing.Size(118, 21)
        Me.lblCptX.TabIndex = 34
        Me.lblCptX.Text = "X Value (mm)"
        Me.lblCptX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSide
        '
        Me.lblSide.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSide.AutoEllipsis = True
        Me.lblSide.Location = New System.Drawing.Point(2, 142)
        Me.lblSide.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSide.Name = "lblSide"
        Me.lblSide.Size = New System.Drawing.Size(118, 21)
        Me.lblSide.TabIndex = 33
        Me.lblSide.Text = "Board Side"
        Me.lblSide.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPlacement
        '
        Me.lblPlacement.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlacement.AutoEllipsis = True
        Me.lblPlacement.Location = New System.Drawing.Point(2, 86)
        Me.lblPlacement.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPlacement.Name = "lblPlacement"
        Me.lblPlacement.Size = New System.Drawing.Size(118, 21)
        Me.lblPlacement.TabIndex = 31
        Me.lblPlacement.Text = "Placement"
        Me.lblPlacement.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAngle
        '
        Me.lblAngle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAngle.AutoEllipsis = True
        Me.lblAngle.Location = New System.Drawing.Point(4, 306)
        Me.lblAngle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAngle.Name = "lblAngle"
        Me.lblAngle.Size = New System.Drawing.Size(118, 21)
        Me.lblAngle.TabIndex = 32
        Me.lblAngle.Text = "Rotation (degrees)"
        Me.lblAngle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOwner
        '
        Me.lblOwner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOwner.AutoEllipsis = True
        Me.lblOwner.Location = New System.Drawing.Point(2, 114)
        Me.lblOwner.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(118, 21)
        Me.lblOwner.TabIndex = 37
        Me.lblOwner.Text = "Owner"
        Me.lblOwner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHeight
        '
        Me.txtHeight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHeight.Enabled = False
        Me.txtHeight.Location = New System.Drawing.Point(4, 333)
        Me.txtHeight.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(121, 20)
        Me.txtHeight.TabIndex = 43
        '
        'cboConfig
        '
        Me.cboConfig.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboConfig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConfig.Enabled = False
        Me.cboConfig.Location = New System.Drawing.Point(4, 360)
        Me.cboConfig.Margin = New System.Windows.Forms.Padding(4)
        Me.cboConfig.Name = "cboConfig"
        Me.cboConfig.Size = New System.Drawing.Size(121, 21)
        Me.cboConfig.TabIndex = 45
        '
        'pnlEDMDValues
        '
        Me.pnlEDMDValues.Controls.Add(Me.txtStatus)
        Me.pnlEDMDValues.Controls.Add(Me.txtResponseNote)
        Me.pnlEDMDValues.Controls.Add(Me.txtChangeNote)
        Me.pnlEDMDValues.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlEDMDValues.Location = New System.Drawing.Point(0, 400)
        Me.pnlEDMDValues.Name = "pnlEDMDValues"
        Me.pnlEDMDValues.Size = New System.Drawing.Size(130, 270)
        Me.pnlEDMDValues.TabIndex = 42
        '
        'txtStatus
        '
        Me.txtStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStatus.Location = New System.Drawing.Point(4, 38)
        Me.txtStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(125, 20)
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
        Me.txtResponseNote.Size = New System.Drawing.Size(125, 73)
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
        Me.txtChangeNote.Size = New System.Drawing.Size(125, 73)
        Me.txtChangeNote.TabIndex = 33
        '
        'txtCptZ
        '
        Me.txtCptZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCptZ.Enabled = False
        Me.txtCptZ.Location = New System.Drawing.Point(4, 252)
        Me.txtCptZ.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCptZ.Name = "txtCptZ"
        Me.txtCptZ.Size = New System.Drawing.Size(121, 20)
        Me.txtCptZ.TabIndex = 41
        '
        'numOffset
        '
        Me.numOffset.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numOffset.DecimalPlaces = 4
        Me.numOffset.Location = New System.Drawing.Point(3, 279)
        Me.numOffset.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numOffset.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.numOffset.Name = "numOffset"
        Me.numOffset.Size = New System.Drawing.Size(121, 20)
        Me.numOffset.TabIndex = 40
        '
        'cboLayer
        '
        Me.cboLayer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLayer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLayer.FormattingEnabled = True
        Me.cboLayer.Items.AddRange(New Object() {"Top", "Bottom"})
        Me.cboLayer.Location = New System.Drawing.Point(4, 170)
        Me.cboLayer.Margin = New System.Windows.Forms.Padding(4)
        Me.cboLayer.Name = "cboLayer"
        Me.cboLayer.Size = New System.Drawing.Size(121, 21)
        Me.cboLayer.TabIndex = 40
        '
        'numCptY
        '
        Me.numCptY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numCptY.DecimalPlaces = 4
        Me.numCptY.Location = New System.Drawing.Point(3, 225)
        Me.numCptY.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numCptY.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.numCptY.Name = "numCptY"
        Me.numCptY.Size = New System.Drawing.Size(121, 20)
        Me.numCptY.TabIndex = 39
        '
        'numCptX
        '
        Me.numCptX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numCptX.DecimalPlaces = 4
        Me.numCptX.Location = New System.Drawing.Point(3, 198)
        Me.numCptX.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numCptX.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.numCptX.Name = "numCptX"
        Me.numCptX.Size = New System.Drawing.Size(121, 20)
        Me.numCptX.TabIndex = 38
        '
        'numAngle
        '
        Me.numAngle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numAngle.DecimalPlaces = 4
        Me.numAngle.Location = New System.Drawing.Point(3, 306)
        Me.numAngle.Margin = New System.Windows.Forms.Padding(4)
        Me.numAngle.Maximum = New Decimal(New Integer() {359, 0, 0, 0})
        Me.numAngle.Minimum = New Decimal(New Integer() {359, 0, 0, -2147483648})
        Me.numAngle.Name = "numAngle"
        Me.numAngle.Size = New System.Drawing.Size(121, 20)
        Me.numAngle.TabIndex = 36
        '
        'cboSide
        '
        Me.cboSide.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSide.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSide.FormattingEnabled = True
        Me.cboSide.Items.AddRange(New Object() {"Top", "Bottom"})
        Me.cboSide.Location = New System.Drawing.Point(4, 142)
        Me.cboSide.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSide.Name = "cboSide"
        Me.cboSide.Size = New System.Drawing.Size(121, 21)
        Me.cboSide.TabIndex = 37
        '
        'cboOwner
        '
        Me.cboOwner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboOwner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOwner.FormattingEnabled = True
        Me.cboOwner.Items.AddRange(New Object() {"ECAD", "MCAD", "Unowned"})
        Me.cboOwner.Location = New System.Drawing.Point(4, 114)
        Me.cboOwner.Margin = New System.Windows.Forms.Padding(4)
        Me.cboOwner.Name = "cboOwner"
        Me.cboOwner.Size = New System.Drawing.Size(121, 21)
        Me.cboOwner.TabIndex = 35
        '
        'txtPartNumber
        '
        Me.txtPartNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPartNumber.Location = New System.Drawing.Point(4, 4)
        Me.txtPartNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartNumber.Name = "txtPartNumber"
        Me.txtPartNumber.Size = New System.Drawing.Size(121, 20)
        Me.txtPartNumber.TabIndex = 31
        '
        'txtRefDes
        '
        Me.txtRefDes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRefDes.Location = New System.Drawing.Point(4, 31)
        Me.txtRefDes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefDes.Name = "txtRefDes"
        Me.txtRefDes.Size = New System.Drawing.Size(121, 20)
        Me.txtRefDes.TabIndex = 32
        '
        'cboFilter
        '
        Me.cboFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"Filtered In", "Filtered Out"})
        Me.cboFilter.Location = New System.Drawing.Point(4, 58)
        Me.cboFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(121, 21)
        Me.cboFilter.TabIndex = 33
        '
        'cboPlacement
        '
        Me.cboPlacement.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPlacement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlacement.FormattingEnabled = True
        Me.cboPlacement.Items.AddRange(New Object() {"Placed", "Unplaced"})
        Me.cboPlacement.Location = New System.Drawing.Point(4, 86)
        Me.cboPlacement.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPlacement.Name = "cboPlacement"
        Me.cboPlacement.Size = New System.Drawing.Size(121, 21)
        Me.cboPlacement.TabIndex = 34
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Props_Accept_20x20.png")
        Me.ImageList1.Images.SetKeyName(1, "Props_Accept_20x20_over.png")
        Me.ImageList1.Images.SetKeyName(2, "Props_Reject_20x20.png")
        Me.ImageList1.Images.SetKeyName(3, "Props_Reject_20x20_over.png")
        '
        'picReject
        '
        Me.picReject.BackColor = System.Drawing.Color.Transparent
        Me.picReject.Image = CType(resources.GetObject("picReject.Image"), System.Drawing.Image)
        Me.picReject.Location = New System.Drawing.Point(25, 0)
        Me.picReject.Name = "picReject"
        Me.picReject.Size = New System.Drawing.Size(20, 20)
        Me.picReject.TabIndex = 42
        Me.picReject.TabStop = False
        '
        'picAccept
        '
        Me.picAccept.BackColor = System.Drawing.Color.Transparent
        Me.picAccept.Image = CType(resources.GetObject("picAccept.Image"), System.Drawing.Image)
        Me.picAccept.Location = New System.Drawing.Point(0, 0)
        Me.picAccept.Name = "picAccept"
        Me.picAccept.Size = New System.Drawing.Size(20, 20)
        Me.picAccept.TabIndex = 41
        Me.picAccept.TabStop = False
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupPanel1.AutoScroll = True
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.SplitContainer1)
        Me.GroupPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel1.Location = New System.Drawing.Point(0, 20)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(250, 623)
        '
        '
        '
        Me.GroupPanel1.Style.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.Style.BackColor2 = System.Drawing.Color.Transparent
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        '
        '
        '
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.TabIndex = 43
        '
        'ctlInstance
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.picReject)
        Me.Controls.Add(Me.picAccept)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ctlInstance"
        Me.Size = New System.Drawing.Size(259, 700)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlEDMDLabel.ResumeLayout(False)
        Me.pnlEDMDValues.ResumeLayout(False)
        Me.pnlEDMDValues.PerformLayout()
        CType(Me.numOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCptY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCptX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAngle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lblPartNumber As System.Windows.Forms.Label
    Friend WithEvents lblRefDes As System.Windows.Forms.Label
    Friend WithEvents lblOffset As System.Windows.Forms.Label
    Friend WithEvents lblCptY As System.Windows.Forms.Label
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents lblCptX As System.Windows.Forms.Label
    Friend WithEvents lblSide As System.Windows.Forms.Label
    Friend WithEvents lblPlacement As System.Windows.Forms.Label
    Friend WithEvents lblAngle As System.Windows.Forms.Label
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents numOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCptY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCptX As System.Windows.Forms.NumericUpDown
    Friend WithEvents numAngle As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboSide As System.Windows.Forms.ComboBox
    Friend WithEvents cboOwner As System.Windows.Forms.ComboBox
    Friend WithEvents txtPartNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtRefDes As System.Windows.Forms.TextBox
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents cboPlacement As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents picAccept As System.Windows.Forms.PictureBox
    Friend WithEvents picReject As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblLayer As System.Windows.Forms.Label
    Friend WithEvents cboLayer As System.Windows.Forms.ComboBox
    Friend WithEvents lblCptZ As System.Windows.Forms.Label
    Friend WithEvents txtCptZ As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlEDMDLabel As System.Windows.Forms.Panel
    Friend WithEvents pnlEDMDValues As System.Windows.Forms.Panel
    Friend WithEvents lblEDMD As System.Windows.Forms.Label
    Friend WithEvents lblChangeNote As System.Windows.Forms.Label
    Friend WithEvents lblResponseNote As System.Windows.Forms.Label
    Friend WithEvents txtResponseNote As System.Windows.Forms.TextBox
    Friend WithEvents txtChangeNote As System.Windows.Forms.TextBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Private WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblConfig As System.Windows.Forms.Label
    Friend WithEvents cboConfig As System.Windows.Forms.ComboBox

End Class
