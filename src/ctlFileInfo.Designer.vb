<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlFileInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlFileInfo))
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.txtBoardName = New System.Windows.Forms.TextBox()
        Me.txtFileType = New System.Windows.Forms.TextBox()
        Me.numVersion = New System.Windows.Forms.NumericUpDown()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblBoardName = New System.Windows.Forms.Label()
        Me.lblFileType = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblSysVendor = New System.Windows.Forms.Label()
        Me.txtSysVendor = New System.Windows.Forms.TextBox()
        Me.txtSysVer = New System.Windows.Forms.TextBox()
        Me.lblSysVer = New System.Windows.Forms.Label()
        Me.txtSysName = New System.Windows.Forms.TextBox()
        Me.lblSysName = New System.Windows.Forms.Label()
        Me.lblFileProperties = New System.Windows.Forms.Label()
        Me.lblSystem = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picReject = New System.Windows.Forms.PictureBox()
        Me.picAccept = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.numVersion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDate
        '
        Me.txtDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDate.Enabled = False
        Me.txtDate.Location = New System.Drawing.Point(4, 111)
        Me.txtDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(121, 20)
        Me.txtDate.TabIndex = 38
        Me.txtDate.TabStop = False
        '
        'txtBoardName
        '
        Me.txtBoardName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBoardName.Enabled = False
        Me.txtBoardName.Location = New System.Drawing.Point(4, 83)
        Me.txtBoardName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBoardName.Name = "txtBoardName"
        Me.txtBoardName.Size = New System.Drawing.Size(121, 20)
        Me.txtBoardName.TabIndex = 1
        '
        'txtFileType
        '
        Me.txtFileType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFileType.Enabled = False
        Me.txtFileType.Location = New System.Drawing.Point(4, 27)
        Me.txtFileType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFileType.Name = "txtFileType"
        Me.txtFileType.Size = New System.Drawing.Size(121, 20)
        Me.txtFileType.TabIndex = 35
        Me.txtFileType.TabStop = False
        '
        'numVersion
        '
        Me.numVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numVersion.Location = New System.Drawing.Point(4, 55)
        Me.numVersion.Margin = New System.Windows.Forms.Padding(4)
        Me.numVersion.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numVersion.Name = "numVersion"
        Me.numVersion.Size = New System.Drawing.Size(121, 20)
        Me.numVersion.TabIndex = 0
        '
        'lblDate
        '
        Me.lblDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDate.AutoEllipsis = True
        Me.lblDate.Location = New System.Drawing.Point(6, 114)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(123, 21)
        Me.lblDate.TabIndex = 30
        Me.lblDate.Text = "Creation Date"
        '
        'lblBoardName
        '
        Me.lblBoardName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBoardName.AutoEllipsis = True
        Me.lblBoardName.Location = New System.Drawing.Point(6, 86)
        Me.lblBoardName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBoardName.Name = "lblBoardName"
        Me.lblBoardName.Size = New System.Drawing.Size(123, 21)
        Me.lblBoardName.TabIndex = 17
        Me.lblBoardName.Text = "Board Name"
        '
        'lblFileType
        '
        Me.lblFileType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFileType.AutoEllipsis = True
        Me.lblFileType.Location = New System.Drawing.Point(6, 30)
        Me.lblFileType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFileType.Name = "lblFileType"
        Me.lblFileType.Size = New System.Drawing.Size(123, 21)
        Me.lblFileType.TabIndex = 18
        Me.lblFileType.Text = "File Type"
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.AutoEllipsis = True
        Me.lblVersion.Location = New System.Drawing.Point(6, 57)
        Me.lblVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(123, 21)
        Me.lblVersion.TabIndex = 20
        Me.lblVersion.Text = "File Version"
        '
        'lblSysVendor
        '
        Me.lblSysVendor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSysVendor.AutoEllipsis = True
        Me.lblSysVendor.Location = New System.Drawing.Point(6, 176)
        Me.lblSysVendor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSysVendor.Name = "lblSysVendor"
        Me.lblSysVendor.Size = New System.Drawing.Size(123, 21)
        Me.lblSysVendor.TabIndex = 14
        Me.lblSysVendor.Text = "System Vendor"
        '
        'txtSysVendor
        '
        Me.txtSysVendor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSysVendor.Location = New System.Drawing.Point(4, 173)
        Me.txtSysVendor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSysVendor.Name = "txtSysVendor"
        Me.txtSysVendor.Size = New System.Drawing.Size(121, 20)
        Me.txtSysVendor.TabIndex = 2
        '
        'txtSysVer
        '
        Me.txtSysVer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSysVer.Location = New System.Drawing.Point(4, 229)
        Me.txtSysVer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSysVer.Name = "txtSysVer"
        Me.txtSysVer.Size = New System.Drawing.Size(121, 20)
        Me.txtSysVer.TabIndex = 4
        '
        'lblSysVer
        '
        Me.lblSysVer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSysVer.AutoEllipsis = True
        Me.lblSysVer.Location = New System.Drawing.Point(6, 232)
        Me.lblSysVer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSysVer.Name = "lblSysVer"
        Me.lblSysVer.Size = New System.Drawing.Size(123, 21)
        Me.lblSysVer.TabIndex = 42
        Me.lblSysVer.Text = "System Version"
        '
        'txtSysName
        '
        Me.txtSysName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSysName.Location = New System.Drawing.Point(4, 201)
        Me.txtSysName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSysName.Name = "txtSysName"
        Me.txtSysName.Size = New System.Drawing.Size(121, 20)
        Me.txtSysName.TabIndex = 3
        '
        'lblSysName
        '
        Me.lblSysName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSysName.AutoEllipsis = True
        Me.lblSysName.Location = New System.Drawing.Point(6, 204)
        Me.lblSysName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSysName.Name = "lblSysName"
        Me.lblSysName.Size = New System.Drawing.Size(123, 21)
        Me.lblSysName.TabIndex = 40
        Me.lblSysName.Text = "System Name"
        '
        'lblFileProperties
        '
        Me.lblFileProperties.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFileProperties.AutoEllipsis = True
        Me.lblFileProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileProperties.Location = New System.Drawing.Point(2, 7)
        Me.lblFileProperties.Name = "lblFileProperties"
        Me.lblFileProperties.Size = New System.Drawing.Size(127, 21)
        Me.lblFileProperties.TabIndex = 38
        Me.lblFileProperties.Text = "File Properties:"
        '
        'lblSystem
        '
        Me.lblSystem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSystem.AutoEllipsis = True
        Me.lblSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSystem.Location = New System.Drawing.Point(2, 153)
        Me.lblSystem.Name = "lblSystem"
        Me.lblSystem.Size = New System.Drawing.Size(127, 21)
        Me.lblSystem.TabIndex = 39
        Me.lblSystem.Text = "Source System:"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFileProperties)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFileType)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblSystem)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblVersion)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblBoardName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblSysVer)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblSysVendor)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDate)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblSysName)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtFileType)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtSysVer)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numVersion)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtSysName)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtBoardName)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtSysVendor)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtDate)
        Me.SplitContainer1.Size = New System.Drawing.Size(262, 303)
        Me.SplitContainer1.SplitterDistance = 131
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 43
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(130, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 303)
        Me.Panel1.TabIndex = 43
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Location = New System.Drawing.Point(0, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(262, 304)
        Me.Panel2.TabIndex = 44
        '
        'picReject
        '
        Me.picReject.BackColor = System.Drawing.Color.Transparent
        Me.picReject.Image = CType(resources.GetObject("picReject.Image"), System.Drawing.Image)
        Me.picReject.Location = New System.Drawing.Point(25, 0)
        Me.picReject.Name = "picReject"
        Me.picReject.Size = New System.Drawing.Size(20, 20)
        Me.picReject.TabIndex = 46
        Me.picReject.TabStop = False
        '
        'picAccept
        '
        Me.picAccept.BackColor = System.Drawing.Color.Transparent
        Me.picAccept.Image = CType(resources.GetObject("picAccept.Image"), System.Drawing.Image)
        Me.picAccept.Location = New System.Drawing.Point(0, 0)
        Me.picAccept.Name = "picAccept"
        Me.picAccept.Size = New System.Drawing.Size(20, 20)
        Me.picAccept.TabIndex = 45
        Me.picAccept.TabStop = False
        '
        'ctlFileInfo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.picReject)
        Me.Controls.Add(Me.picAccept)
        Me.Controls.Add(Me.Panel2)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ctlFileInfo"
        Me.Size = New System.Drawing.Size(262, 355)
        CType(Me.numVersion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents numVersion As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblSysVendor As System.Windows.Forms.Label
    Friend WithEvents lblBoardName As System.Windows.Forms.Label
    Friend WithEvents lblFileType As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents txtFileType As System.Windows.Forms.TextBox
    Friend WithEvents txtSysVendor As System.Windows.Forms.TextBox
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents txtBoardName As System.Windows.Forms.TextBox
    Friend WithEvents txtSysVer As System.Windows.Forms.TextBox
    Friend WithEvents lblSysVer As System.Windows.Forms.Label
    Friend WithEvents txtSysName As System.Windows.Forms.TextBox
    Friend WithEvents lblSysName As System.Windows.Forms.Label
    Friend WithEvents lblFileProperties As System.Windows.Forms.Label
    Friend WithEvents lblSystem As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents picReject As System.Windows.Forms.PictureBox
    Friend WithEvents picAccept As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
