<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlRevision
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlRevision))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pnlEDMDLabels = New System.Windows.Forms.Panel()
        Me.lblResponseFile = New System.Windows.Forms.Label()
        Me.lblChangeFile = New System.Windows.Forms.Label()
        Me.lblEDMD = New System.Windows.Forms.Label()
        Me.lblResponseDate = New System.Windows.Forms.Label()
        Me.lblResponseBy = New System.Windows.Forms.Label()
        Me.lblResponseSys = New System.Windows.Forms.Label()
        Me.lblChangeBy = New System.Windows.Forms.Label()
        Me.lblChangeSys = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.pnlEDMDValues = New System.Windows.Forms.Panel()
        Me.txtResponseDate = New System.Windows.Forms.TextBox()
        Me.txtRespBy = New System.Windows.Forms.TextBox()
        Me.txtRespSys = New System.Windows.Forms.TextBox()
        Me.txtRespFile = New System.Windows.Forms.TextBox()
        Me.txtChangeBy = New System.Windows.Forms.TextBox()
        Me.txtChangeSys = New System.Windows.Forms.TextBox()
        Me.txtChangeFile = New System.Windows.Forms.TextBox()
        Me.txtOwner = New System.Windows.Forms.TextBox()
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.picReject = New System.Windows.Forms.PictureBox()
        Me.picAccept = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.Panel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlEDMDLabels.SuspendLayout()
        Me.pnlEDMDValues.SuspendLayout()
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Location = New System.Drawing.Point(0, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(262, 329)
        Me.Panel2.TabIndex = 45
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pnlEDMDLabels)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblOwner)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblStatus)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDate)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlEDMDValues)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtOwner)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtDate)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtStatus)
        Me.SplitContainer1.Size = New System.Drawing.Size(262, 329)
        Me.SplitContainer1.SplitterDistance = 131
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 43
        '
        'pnlEDMDLabels
        '
        Me.pnlEDMDLabels.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEDMDLabels.Controls.Add(Me.lblResponseFile)
        Me.pnlEDMDLabels.Controls.Add(Me.lblChangeFile)
        Me.pnlEDMDLabels.Controls.Add(Me.lblEDMD)
        Me.pnlEDMDLabels.Controls.Add(Me.lblResponseDate)
        Me.pnlEDMDLabels.Controls.Add(Me.lblResponseBy)
        Me.pnlEDMDLabels.Controls.Add(Me.lblResponseSys)
        Me.pnlEDMDLabels.Controls.Add(Me.lblChangeBy)
        Me.pnlEDMDLabels.Controls.Add(Me.lblChangeSys)
        Me.pnlEDMDLabels.Location = New System.Drawing.Point(0, 95)
        Me.pnlEDMDLabels.Name = "pnlEDMDLabels"
        Me.pnlEDMDLabels.Size = New System.Drawing.Size(124, 234)
        Me.pnlEDMDLabels.TabIndex = 44
        '
        'lblResponseFile
        '
        Me.lblResponseFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResponseFile.AutoEllipsis = True
        Me.lblResponseFile.Location = New System.Drawing.Point(6, 203)
        Me.lblResponseFile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResponseFile.Name = "lblResponseFile"
        Me.lblResponseFile.Size = New System.Drawing.Size(111, 21)
        Me.lblResponseFile.TabIndex = 54
        Me.lblResponseFile.Text = "Response File"
        '
        'lblChangeFile
        '
        Me.lblChangeFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChangeFile.AutoEllipsis = True
        Me.lblChangeFile.Location = New System.Drawing.Point(6, 175)
        Me.lblChangeFile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChangeFile.Name = "lblChangeFile"
        Me.lblChangeFile.Size = New System.Drawing.Size(111, 21)
        Me.lblChangeFile.TabIndex = 53
        Me.lblChangeFile.Text = "Change File"
        '
        'lblEDMD
        '
        Me.lblEDMD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEDMD.AutoEllipsis = True
        Me.lblEDMD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEDMD.Location = New System.Drawing.Point(3, 3)
        Me.lblEDMD.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEDMD.Name = "lblEDMD"
        Me.lblEDMD.Size = New System.Drawing.Size(117, 21)
        Me.lblEDMD.TabIndex = 52
        Me.lblEDMD.Text = "EDMD Info:"
        '
        'lblResponseDate
        '
        Me.lblResponseDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResponseDate.AutoEllipsis = True
        Me.lblResponseDate.Location = New System.Drawing.Point(6, 147)
        Me.lblResponseDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResponseDate.Name = "lblResponseDate"
        Me.lblResponseDate.Size = New System.Drawing.Size(111, 21)
        Me.lblResponseDate.TabIndex = 51
        Me.lblResponseDate.Text = "Response Date"
        '
        'lblResponseBy
        '
        Me.lblResponseBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResponseBy.AutoEllipsis = True
        Me.lblResponseBy.Location = New System.Drawing.Point(6, 91)
        Me.lblResponseBy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResponseBy.Name = "lblResponseBy"
        Me.lblResponseBy.Size = New System.Drawing.Size(111, 21)
        Me.lblResponseBy.TabIndex = 49
        Me.lblResponseBy.Text = "Response By"
        '
        'lblResponseSys
        '
        Me.lblResponseSys.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResponseSys.AutoEllipsis = True
        Me.lblResponseSys.Location = New System.Drawing.Point(6, 119)
        Me.lblResponseSys.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResponseSys.Name = "lblResponseSys"
        Me.lblResponseSys.Size = New System.Drawing.Size(111, 21)
        Me.lblResponseSys.TabIndex = 50
        Me.lblResponseSys.Text = "Response System"
        '
        'lblChangeBy
        '
        Me.lblChangeBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChangeBy.AutoEllipsis = True
        Me.lblChangeBy.Location = New System.Drawing.Point(6, 35)
        Me.lblChangeBy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChangeBy.Name = "lblChangeBy"
        Me.lblChangeBy.Size = New System.Drawing.Size(111, 21)
        Me.lblChangeBy.TabIndex = 46
        Me.lblChangeBy.Text = "Change By"
        '
        'lblChangeSys
        '
        Me.lblChangeSys.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChangeSys.AutoEllipsis = True
        Me.lblChangeSys.Location = New System.Drawing.Point(6, 63)
        Me.lblChangeSys.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChangeSys.Name = "lblChangeSys"
        Me.lblChangeSys.Size = New System.Drawing.Size(111, 21)
        Me.lblChangeSys.TabIndex = 47
        Me.lblChangeSys.Text = "Change System"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(130, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 329)
        Me.Panel1.TabIndex = 43
        '
        'lblOwner
        '
        Me.lblOwner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOwner.AutoEllipsis = True
        Me.lblOwner.Location = New System.Drawing.Point(2, 7)
        Me.lblOwner.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(123, 21)
        Me.lblOwner.TabIndex = 20
        Me.lblOwner.Text = "Owner"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoEllipsis = True
        Me.lblStatus.Location = New System.Drawing.Point(2, 61)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(123, 21)
        Me.lblStatus.TabIndex = 17
        Me.lblStatus.Text = "Status"
        '
        'lblDate
        '
        Me.lblDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDate.AutoEllipsis = True
        Me.lblDate.Location = New System.Drawing.Point(2, 34)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(123, 21)
        Me.lblDate.TabIndex = 30
        Me.lblDate.Text = "Creation Date"
        '
        'pnlEDMDValues
        '
        Me.pnlEDMDValues.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEDMDValues.Controls.Add(Me.txtResponseDate)
        Me.pnlEDMDValues.Controls.Add(Me.txtRespBy)
        Me.pnlEDMDValues.Controls.Add(Me.txtRespSys)
        Me.pnlEDMDValues.Controls.Add(Me.txtRespFile)
        Me.pnlEDMDValues.Controls.Add(Me.txtChangeBy)
        Me.pnlEDMDValues.Controls.Add(Me.txtChangeSys)
        Me.pnlEDMDValues.Controls.Add(Me.txtChangeFile)
        Me.pnlEDMDValues.Location = New System.Drawing.Point(3, 95)
        Me.pnlEDMDValues.Name = "pnlEDMDValues"
        Me.pnlEDMDValues.Size = New System.Drawing.Size(130, 234)
        Me.pnlEDMDValues.TabIndex = 45
        '
        'txtResponseDate
        '
        Me.txtResponseDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResponseDate.Location = New System.Drawing.Point(4, 144)
        Me.txtResponseDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtResponseDate.Name = "txtResponseDate"
        Me.txtResponseDate.ReadOnly = True
        Me.txtResponseDate.Size = New System.Drawing.Size(121, 20)
        Me.txtResponseDate.TabIndex = 47
        Me.txtResponseDate.TabStop = False
        '
        'txtRespBy
        '
        Me.txtRespBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRespBy.Location = New System.Drawing.Point(4, 92)
        Me.txtRespBy.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRespBy.Name = "txtRespBy"
        Me.txtRespBy.ReadOnly = True
        Me.txtRespBy.Size = New System.Drawing.Size(121, 20)
        Me.txtRespBy.TabIndex = 45
        Me.txtRespBy.TabStop = False
        '
        'txtRespSys
        '
        Me.txtRespSys.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRespSys.Location = New System.Drawing.Point(4, 119)
        Me.txtRespSys.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRespSys.Name = "txtRespSys"
        Me.txtRespSys.ReadOnly = True
        Me.txtRespSys.Size = New System.Drawing.Size(121, 20)
        Me.txtRespSys.TabIndex = 43
        '
        'txtRespFile
        '
        Me.txtRespFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRespFile.Location = New System.Drawing.Point(4, 200)
        Me.txtRespFile.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRespFile.Name = "txtRespFile"
        Me.txtRespFile.ReadOnly = True
        Me.txtRespFile.Size = New System.Drawing.Size(121, 20)
        Me.txtRespFile.TabIndex = 44
        Me.txtRespFile.TabStop = False
        '
        'txtChangeBy
        '
        Me.txtChangeBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChangeBy.Location = New System.Drawing.Point(4, 36)
        Me.txtChangeBy.Margin = New System.Windows.Forms.Padding(4)
        Me.txtChangeBy.Name = "txtChangeBy"
        Me.txtChangeBy.ReadOnly = True
        Me.txtChangeBy.Size = New System.Drawing.Size(121, 20)
        Me.txtChangeBy.TabIndex = 42
        Me.txtChangeBy.TabStop = False
        '
        'txtChangeSys
        '
        Me.txtChangeSys.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChangeSys.Location = New System.Drawing.Point(4, 63)
        Me.txtChangeSys.Margin = New System.Windows.Forms.Padding(4)
        Me.txtChangeSys.Name = "txtChangeSys"
        Me.txtChangeSys.ReadOnly = True
        Me.txtChangeSys.Size = New System.Drawing.Size(121, 20)
        Me.txtChangeSys.TabIndex = 40
        '
        'txtChangeFile
        '
        Me.txtChangeFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChangeFile.Location = New System.Drawing.Point(4, 172)
        Me.txtChangeFile.Margin = New System.Windows.Forms.Padding(4)
        Me.txtChangeFile.Name = "txtChangeFile"
        Me.txtChangeFile.ReadOnly = True
        Me.txtChangeFile.Size = New System.Drawing.Size(121, 20)
        Me.txtChangeFile.TabIndex = 41
        Me.txtChangeFile.TabStop = False
        '
        'txtOwner
        '
        Me.txtOwner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOwner.Enabled = False
        Me.txtOwner.Location = New System.Drawing.Point(4, 4)
        Me.txtOwner.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOwner.Name = "txtOwner"
        Me.txtOwner.Size = New System.Drawing.Size(121, 20)
        Me.txtOwner.TabIndex = 39
        Me.txtOwner.TabStop = False
        '
        'txtDate
        '
        Me.txtDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDate.Enabled = False
        Me.txtDate.Location = New System.Drawing.Point(4, 31)
        Me.txtDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(121, 20)
        Me.txtDate.TabIndex = 1
        '
        'txtStatus
        '
        Me.txtStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStatus.Enabled = False
        Me.txtStatus.Location = New System.Drawing.Point(4, 58)
        Me.txtStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(121, 20)
        Me.txtStatus.TabIndex = 38
        Me.txtStatus.TabStop = False
        '
        'picReject
        '
        Me.picReject.BackColor = System.Drawing.Color.Transparent
        Me.picReject.Image = CType(resources.GetObject("picReject.Image"), System.Drawing.Image)
        Me.picReject.Location = New System.Drawing.Point(25, 0)
        Me.picReject.Name = "picReject"
        Me.picReject.Size = New System.Drawing.Size(20, 20)
        Me.picReject.TabIndex = 48
        Me.picReject.TabStop = False
        '
        'picAccept
        '
        Me.picAccept.BackColor = System.Drawing.Color.Transparent
        Me.picAccept.Image = CType(resources.GetObject("picAccept.Image"), System.Drawing.Image)
        Me.picAccept.Location = New System.Drawing.Point(0, 0)
        Me.picAccept.Name = "picAccept"
        Me.picAccept.Size = New System.Drawing.Size(20, 20)
        Me.picAccept.TabIndex = 47
        Me.picAccept.TabStop = False
        Me.picAccept.Visible = False
        '
        'ctlRevision
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.picReject)
        Me.Controls.Add(Me.picAccept)
        Me.Controls.Add(Me.Panel2)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ctlRevision"
        Me.Size = New System.Drawing.Size(262, 355)
        Me.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlEDMDLabels.ResumeLayout(False)
        Me.pnlEDMDValues.ResumeLayout(False)
        Me.pnlEDMDValues.PerformLayout()
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
   Friend WithEvents Panel2 As System.Windows.Forms.Panel
   Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
   Friend WithEvents Panel1 As System.Windows.Forms.Panel
   Friend WithEvents lblOwner As System.Windows.Forms.Label
   Friend WithEvents lblStatus As System.Windows.Forms.Label
   Friend WithEvents lblDate As System.Windows.Forms.Label
   Friend WithEvents txtDate As System.Windows.Forms.TextBox
   Friend WithEvents txtStatus As System.Windows.Forms.TextBox
   Friend WithEvents picReject As System.Windows.Forms.PictureBox
   Friend WithEvents picAccept As System.Windows.Forms.PictureBox
    Friend WithEvents txtOwner As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
   Friend WithEvents pnlEDMDLabels As System.Windows.Forms.Panel
   Friend WithEvents lblResponseDate As System.Windows.Forms.Label
   Friend WithEvents lblResponseBy As System.Windows.Forms.Label
   Friend WithEvents lblResponseSys As System.Windows.Forms.Label
   Friend WithEvents lblChangeBy As System.Windows.Forms.Label
   Friend WithEvents lblChangeSys As System.Windows.Forms.Label
   Friend WithEvents pnlEDMDValues As System.Windows.Forms.Panel
   Friend WithEvents txtRespBy As System.Windows.Forms.TextBox
   Friend WithEvents txtRespSys As System.Windows.Forms.TextBox
   Friend WithEvents txtChangeBy As System.Windows.Forms.TextBox
   Friend WithEvents txtChangeSys As System.Windows.Forms.TextBox
   Friend WithEvents lblEDMD As System.Windows.Forms.Label
   Friend WithEvents lblResponseFile As System.Windows.Forms.Label
   Friend WithEvents lblChangeFile As System.Windows.Forms.Label
   Friend WithEvents txtResponseDate As System.Windows.Forms.TextBox
   Friend WithEvents txtRespFile As System.Windows.Forms.TextBox
   Friend WithEvents txtChangeFile As System.Windows.Forms.TextBox

End Class
