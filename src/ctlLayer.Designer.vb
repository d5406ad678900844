<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlLayer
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlLayer))
        Me.picReject = New System.Windows.Forms.PictureBox()
        Me.picAccept = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblzMin = New System.Windows.Forms.Label()
        Me.lblzMax = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblMaterial = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.txtzMax = New System.Windows.Forms.TextBox()
        Me.txtzMin = New System.Windows.Forms.TextBox()
        Me.numHeight = New System.Windows.Forms.NumericUpDown()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtMaterial = New System.Windows.Forms.TextBox()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picReject
        '
        Me.picReject.BackColor = System.Drawing.Color.Transparent
        Me.picReject.Image = CType(resources.GetObject("picReject.Image"), System.Drawing.Image)
        Me.picReject.Location = New System.Drawing.Point(25, 0)
        Me.picReject.Name = "picReject"
        Me.picReject.Size = New System.Drawing.Size(20, 20)
        Me.picReject.TabIndex = 51
        Me.picReject.TabStop = False
        '
        'picAccept
        '
        Me.picAccept.BackColor = System.Drawing.Color.Transparent
        Me.picAccept.Image = CType(resources.GetObject("picAccept.Image"), System.Drawing.Image)
        Me.picAccept.Location = New System.Drawing.Point(0, 0)
        Me.picAccept.Name = "picAccept"
        Me.picAccept.Size = New System.Drawing.Size(20, 20)
        Me.picAccept.TabIndex = 50
        Me.picAccept.TabStop = False
        Me.picAccept.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Location = New System.Drawing.Point(0, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(258, 329)
        Me.Panel2.TabIndex = 52
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblzMin)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblzMax)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblMaterial)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblType)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblHeight)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtzMax)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtzMin)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numHeight)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtName)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtMaterial)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboType)
        Me.SplitContainer1.Size = New System.Drawing.Size(262, 329)
        Me.SplitContainer1.SplitterDistance = 131
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 31
        '
        'lblzMin
        '
        Me.lblzMin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblzMin.AutoEllipsis = True
        Me.lblzMin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblzMin.Location = New System.Drawing.Point(2, 91)
        Me.lblzMin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblzMin.Name = "lblzMin"
        Me.lblzMin.Size = New System.Drawing.Size(124, 21)
        Me.lblzMin.TabIndex = 42
        Me.lblzMin.Text = "Start Height (mm)"
        '
        'lblzMax
        '
        Me.lblzMax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblzMax.AutoEllipsis = True
        Me.lblzMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblzMax.Location = New System.Drawing.Point(2, 119)
        Me.lblzMax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblzMax.Name = "lblzMax"
        Me.lblzMax.Size = New System.Drawing.Size(124, 21)
        Me.lblzMax.TabIndex = 41
        Me.lblzMax.Text = "End Height (mm)"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(130, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 329)
        Me.Panel1.TabIndex = 38
        '
        'lblName
        '
        Me.lblName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName.AutoEllipsis = True
        Me.lblName.Location = New System.Drawing.Point(2, 7)
        Me.lblName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(124, 21)
        Me.lblName.TabIndex = 28
        Me.lblName.Text = "Name"
        '
        'lblMaterial
        '
        Me.lblMaterial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMaterial.AutoEllipsis = True
        Me.lblMaterial.Location = New System.Drawing.Point(2, 35)
        Me.lblMaterial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMaterial.Name = "lblMaterial"
        Me.lblMaterial.Size = New System.Drawing.Size(124, 21)
        Me.lblMaterial.TabIndex = 29
        Me.lblMaterial.Text = "Material"
        '
        'lblType
        '
        Me.lblType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblType.AutoEllipsis = True
        Me.lblType.Location = New System.Drawing.Point(2, 63)
        Me.lblType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(124, 21)
        Me.lblType.TabIndex = 30
        Me.lblType.Text = "Type"
        '
        'lblHeight
        '
        Me.lblHeight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHeight.AutoEllipsis = True
        Me.lblHeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeight.Location = New System.Drawing.Point(2, 147)
        Me.lblHeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(124, 21)
        Me.lblHeight.TabIndex = 34
        Me.lblHeight.Text = "Thickness (mm)"
        '
        'txtzMax
        '
        Me.txtzMax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtzMax.Enabled = False
        Me.txtzMax.Location = New System.Drawing.Point(4, 116)
        Me.txtzMax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtzMax.Name = "txtzMax"
        Me.txtzMax.Size = New System.Drawing.Size(125, 20)
        Me.txtzMax.TabIndex = 43
        '
        'txtzMin
        '
        Me.txtzMin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtzMin.Enabled = False
        Me.txtzMin.Location = New System.Drawing.Point(4, 88)
        Me.txtzMin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtzMin.Name = "txtzMin"
        Me.txtzMin.Size = New System.Drawing.Size(125, 20)
        Me.txtzMin.TabIndex = 42
        '
        'numHeight
        '
        Me.numHeight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numHeight.DecimalPlaces = 4
        Me.numHeight.Location = New System.Drawing.Point(4, 143)
        Me.numHeight.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numHeight.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.numHeight.Name = "numHeight"
        Me.numHeight.Size = New System.Drawing.Size(125, 20)
        Me.numHeight.TabIndex = 38
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(4, 4)
        Me.txtName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(125, 20)
        Me.txtName.TabIndex = 31
        '
        'txtMaterial
        '
        Me.txtMaterial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaterial.Location = New System.Drawing.Point(4, 32)
        Me.txtMaterial.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMaterial.Name = "txtMaterial"
        Me.txtMaterial.Size = New System.Drawing.Size(125, 20)
        Me.txtMaterial.TabIndex = 32
        '
        'cboType
        '
        Me.cboType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FormattingEnabled = True
        Me.cboType.Items.AddRange(New Object() {"Filtered In", "Filtered Out"})
        Me.cboType.Location = New System.Drawing.Point(4, 60)
        Me.cboType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(123, 21)
        Me.cboType.TabIndex = 33
        '
        'ctlLayer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.picReject)
        Me.Controls.Add(Me.picAccept)
        Me.Name = "ctlLayer"
        Me.Size = New System.Drawing.Size(262, 380)
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picReject As System.Windows.Forms.PictureBox
    Friend WithEvents picAccept As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblMaterial As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents numHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtMaterial As System.Windows.Forms.TextBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblzMin As System.Windows.Forms.Label
    Friend WithEvents lblzMax As System.Windows.Forms.Label
    Friend WithEvents txtzMax As System.Windows.Forms.TextBox
    Friend WithEvents txtzMin As System.Windows.Forms.TextBox


End Class
