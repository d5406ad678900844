<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlText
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlText))
        Me.txtFont = New System.Windows.Forms.TextBox()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.numHeight = New System.Windows.Forms.NumericUpDown()
        Me.numCptY = New System.Windows.Forms.NumericUpDown()
        Me.numCptX = New System.Windows.Forms.NumericUpDown()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.lblText = New System.Windows.Forms.Label()
        Me.lblFont = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.cboFilter = New System.Windows.Forms.ComboBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picReject = New System.Windows.Forms.PictureBox()
        Me.picAccept = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCptY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCptX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtFont
        '
        Me.txtFont.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFont.Enabled = False
        Me.txtFont.Location = New System.Drawing.Point(4, 116)
        Me.txtFont.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFont.Name = "txtFont"
        Me.txtFont.Size = New System.Drawing.Size(121, 20)
        Me.txtFont.TabIndex = 51
        Me.txtFont.TabStop = False
        '
        'txtText
        '
        Me.txtText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtText.Location = New System.Drawing.Point(4, 88)
        Me.txtText.Margin = New System.Windows.Forms.Padding(4)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(121, 20)
        Me.txtText.TabIndex = 3
        '
        'numHeight
        '
        Me.numHeight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numHeight.DecimalPlaces = 4
        Me.numHeight.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numHeight.Location = New System.Drawing.Point(4, 60)
        Me.numHeight.Margin = New System.Windows.Forms.Padding(4)
        Me.numHeight.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numHeight.Name = "numHeight"
        Me.numHeight.Size = New System.Drawing.Size(121, 20)
        Me.numHeight.TabIndex = 2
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
        Me.numCptY.Size = New System.Drawing.Size(121, 20)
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
        Me.numCptX.Size = New System.Drawing.Size(121, 20)
        Me.numCptX.TabIndex = 0
        Me.numCptX.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoEllipsis = True
        Me.lblFilter.Location = New System.Drawing.Point(2, 147)
        Me.lblFilter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(124, 21)
        Me.lblFilter.TabIndex = 38
        Me.lblFilter.Text = "Filter Status"
        '
        'lblText
        '
        Me.lblText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblText.AutoEllipsis = True
        Me.lblText.Location = New System.Drawing.Point(2, 91)
        Me.lblText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(124, 21)
        Me.lblText.TabIndex = 46
        Me.lblText.Text = "Text"
        '
        'lblFont
        '
        Me.lblFont.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFont.AutoEllipsis = True
        Me.lblFont.Location = New System.Drawing.Point(2, 119)
        Me.lblFont.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(124, 21)
        Me.lblFont.TabIndex = 39
        Me.lblFont.Text = "Font"
        '
        'lblX
        '
        Me.lblX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblX.AutoEllipsis = True
        Me.lblX.Location = New System.Drawing.Point(2, 7)
        Me.lblX.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(124, 21)
        Me.lblX.TabIndex = 40
        Me.lblX.Text = "X Value (in/1000)"
        '
        'lblY
        '
        Me.lblY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblY.AutoEllipsis = True
        Me.lblY.Location = New System.Drawing.Point(2, 34)
        Me.lblY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(124, 21)
        Me.lblY.TabIndex = 41
        Me.lblY.Text = "Y Value (in/1000)"
        '
        'lblHeight
        '
        Me.lblHeight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHeight.AutoEllipsis = True
        Me.lblHeight.Location = New System.Drawing.Point(2, 62)
        Me.lblHeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(124, 21)
        Me.lblHeight.TabIndex = 42
        Me.lblHeight.Text = "Height (in/1000)"
        '
        'cboFilter
        '
        Me.cboFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"Filtered In", "Filtered Out"})
        Me.cboFilter.Location = New System.Drawing.Point(4, 144)
        Me.cboFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(121, 21)
        Me.cboFilter.TabIndex = 4
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblX)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFilter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblY)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFont)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblText)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblHeight)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.numCptX)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtFont)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numCptY)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtText)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numHeight)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboFilter)
        Me.SplitContainer1.Size = New System.Drawing.Size(262, 304)
        Me.SplitContainer1.SplitterDistance = 131
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 52
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(130, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 304)
        Me.Panel1.TabIndex = 47
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Location = New System.Drawing.Point(0, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(262, 304)
        Me.Panel2.TabIndex = 53
        '
        'picReject
        '
        Me.picReject.BackColor = System.Drawing.Color.Transparent
        Me.picReject.Image = CType(resources.GetObject("picReject.Image"), System.Drawing.Image)
        Me.picReject.Location = New System.Drawing.Point(25, 0)
        Me.picReject.Name = "picReject"
        Me.picReject.Size = New System.Drawing.Size(20, 20)
        Me.picReject.TabIndex = 55
        Me.picReject.TabStop = False
        '
        'picAccept
        '
        Me.picAccept.BackColor = System.Drawing.Color.Transparent
        Me.picAccept.Image = CType(resources.GetObject("picAccept.Image"), System.Drawing.Image)
        Me.picAccept.Location = New System.Drawing.Point(0, 0)
        Me.picAccept.Name = "picAccept"
        Me.picAccept.Size = New System.Drawing.Size(20, 20)
        Me.picAccept.TabIndex = 54
        Me.picAccept.TabStop = False
        '
        'ctlText
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.picReject)
        Me.Controls.Add(Me.picAccept)
        Me.Controls.Add(Me.Panel2)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ctlText"
        Me.Size = New System.Drawing.Size(262, 355)
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCptY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCptX, System.ComponentModel.ISupportInitialize).EndInit()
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

    Friend WithEvents txtFont As System.Windows.Forms.TextBox
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents numHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCptY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCptX As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents picReject As PictureBox
    Friend WithEvents picAccept As PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
