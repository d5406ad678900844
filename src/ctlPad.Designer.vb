<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPad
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPad))
        Me.lblAssPin = New System.Windows.Forms.Label()
        Me.lblPadType = New System.Windows.Forms.Label()
        Me.chkTestPoint = New System.Windows.Forms.CheckBox()
        Me.txtPinID = New System.Windows.Forms.TextBox()
        Me.cboPadType = New System.Windows.Forms.ComboBox()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.cboFilter = New System.Windows.Forms.ComboBox()
        Me.lblPadName = New System.Windows.Forms.Label()
        Me.txtPadName = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picReject = New System.Windows.Forms.PictureBox()
        Me.picAccept = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblLayer = New System.Windows.Forms.Label()
        Me.txtLayer = New System.Windows.Forms.TextBox()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAssPin
        '
        Me.lblAssPin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAssPin.AutoEllipsis = True
        Me.lblAssPin.Location = New System.Drawing.Point(2, 93)
        Me.lblAssPin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAssPin.Name = "lblAssPin"
        Me.lblAssPin.Size = New System.Drawing.Size(124, 21)
        Me.lblAssPin.TabIndex = 21
        Me.lblAssPin.Text = "Associated Pin ID"
        '
        'lblPadType
        '
        Me.lblPadType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPadType.AutoEllipsis = True
        Me.lblPadType.Location = New System.Drawing.Point(2, 64)
        Me.lblPadType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPadType.Name = "lblPadType"
        Me.lblPadType.Size = New System.Drawing.Size(124, 21)
        Me.lblPadType.TabIndex = 20
        Me.lblPadType.Text = "Pad Type"
        '
        'chkTestPoint
        '
        Me.chkTestPoint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTestPoint.AutoEllipsis = True
        Me.chkTestPoint.Location = New System.Drawing.Point(5, 324)
        Me.chkTestPoint.Margin = New System.Windows.Forms.Padding(4)
        Me.chkTestPoint.Name = "chkTestPoint"
        Me.chkTestPoint.Size = New System.Drawing.Size(253, 21)
        Me.chkTestPoint.TabIndex = 4
        Me.chkTestPoint.Text = "This Pad is used as a Test Point"
        Me.chkTestPoint.UseVisualStyleBackColor = True
        '
        'txtPinID
        '
        Me.txtPinID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPinID.Location = New System.Drawing.Point(4, 90)
        Me.txtPinID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPinID.Name = "txtPinID"
        Me.txtPinID.Size = New System.Drawing.Size(123, 20)
        Me.txtPinID.TabIndex = 3
        '
        'cboPadType
        '
        Me.cboPadType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPadType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPadType.FormattingEnabled = True
        Me.cboPadType.Items.AddRange(New Object() {"Unspecified", "Bondwire", "Connector", "Pin", "Test", "Via"})
        Me.cboPadType.Location = New System.Drawing.Point(4, 61)
        Me.cboPadType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPadType.Name = "cboPadType"
        Me.cboPadType.Size = New System.Drawing.Size(123, 21)
        Me.cboPadType.TabIndex = 2
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoEllipsis = True
        Me.lblFilter.Location = New System.Drawing.Point(2, 35)
        Me.lblFilter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(124, 21)
        Me.lblFilter.TabIndex = 16
        Me.lblFilter.Text = "Filter Status"
        '
        'cboFilter
        '
        Me.cboFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"Filtered In", "Filtered Out"})
        Me.cboFilter.Location = New System.Drawing.Point(4, 32)
        Me.cboFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(123, 21)
        Me.cboFilter.TabIndex = 1
        '
        'lblPadName
        '
        Me.lblPadName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPadName.AutoEllipsis = True
        Me.lblPadName.Location = New System.Drawing.Point(2, 7)
        Me.lblPadName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPadName.Name = "lblPadName"
        Me.lblPadName.Size = New System.Drawing.Size(124, 21)
        Me.lblPadName.TabIndex = 5
        Me.lblPadName.Text = "Pad Name"
        '
        'txtPadName
        '
        Me.txtPadName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPadName.Location = New System.Drawing.Point(4, 4)
        Me.txtPadName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPadName.Name = "txtPadName"
        Me.txtPadName.Size = New System.Drawing.Size(123, 20)
        Me.txtPadName.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblLayer)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblPadName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblAssPin)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFilter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblPadType)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtPadName)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtLayer)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboFilter)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboPadType)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtPinID)
        Me.SplitContainer1.Size = New System.Drawing.Size(262, 319)
        Me.SplitContainer1.SplitterDistance = 131
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 22
        '
        'lblLayer
        '
        Me.lblLayer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLayer.AutoEllipsis = True
        Me.lblLayer.Location = New System.Drawing.Point(2, 122)
        Me.lblLayer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLayer.Name = "lblLayer"
        Me.lblLayer.Size = New System.Drawing.Size(124, 21)
        Me.lblLayer.TabIndex = 44
        Me.lblLayer.Text = "Layer"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(130, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 319)
        Me.Panel1.TabIndex = 23
        '
        'txtLayer
        '
        Me.txtLayer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLayer.Enabled = False
        Me.txtLayer.Location = New System.Drawing.Point(4, 119)
        Me.txtLayer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLayer.Name = "txtLayer"
        Me.txtLayer.Size = New System.Drawing.Size(123, 20)
        Me.txtLayer.TabIndex = 45
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Controls.Add(Me.chkTestPoint)
        Me.Panel2.Location = New System.Drawing.Point(0, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(262, 349)
        Me.Panel2.TabIndex = 23
        '
        'picReject
        '
        Me.picReject.BackColor = System.Drawing.Color.Transparent
        Me.picReject.Image = CType(resources.GetObject("picReject.Image"), System.Drawing.Image)
        Me.picReject.Location = New System.Drawing.Point(25, 0)
        Me.picReject.Name = "picReject"
        Me.picReject.Size = New System.Drawing.Size(20, 20)
        Me.picReject.TabIndex = 50
        Me.picReject.TabStop = False
        '
        'picAccept
        '
        Me.picAccept.BackColor = System.Drawing.Color.Transparent
        Me.picAccept.Image = CType(resources.GetObject("picAccept.Image"), System.Drawing.Image)
        Me.picAccept.Location = New System.Drawing.Point(0, 0)
        Me.picAccept.Name = "picAccept"
        Me.picAccept.Size = New System.Drawing.Size(20, 20)
        Me.picAccept.TabIndex = 49
        Me.picAccept.TabStop = False
        '
        'ctlPad
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.picReject)
        Me.Controls.Add(Me.picAccept)
        Me.Controls.Add(Me.Panel2)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ctlPad"
        Me.Size = New System.Drawing.Size(262, 400)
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
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents lblPadName As System.Windows.Forms.Label
    Friend WithEvents txtPadName As System.Windows.Forms.TextBox
    Friend WithEvents txtPinID As System.Windows.Forms.TextBox
    Friend WithEvents cboPadType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAssPin As System.Windows.Forms.Label
    Friend WithEvents lblPadType As System.Windows.Forms.Label
    Friend WithEvents chkTestPoint As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents picReject As System.Windows.Forms.PictureBox
    Friend WithEvents picAccept As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblLayer As System.Windows.Forms.Label
    Friend WithEvents txtLayer As System.Windows.Forms.TextBox

End Class
