<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlVia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlVia))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblZminDef = New System.Windows.Forms.Label()
        Me.lblZmaxDef = New System.Windows.Forms.Label()
        Me.lblZmax = New System.Windows.Forms.Label()
        Me.lblZmin = New System.Windows.Forms.Label()
        Me.lblDiameter = New System.Windows.Forms.Label()
        Me.lblHoleDiameter = New System.Windows.Forms.Label()
        Me.lblHoleY = New System.Windows.Forms.Label()
        Me.lblHoleX = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtZminDef = New System.Windows.Forms.TextBox()
        Me.txtZmaxDef = New System.Windows.Forms.TextBox()
        Me.txtZmax = New System.Windows.Forms.TextBox()
        Me.txtZmin = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.numDiameter = New System.Windows.Forms.NumericUpDown()
        Me.numCptX = New System.Windows.Forms.NumericUpDown()
        Me.numHoleDiameter = New System.Windows.Forms.NumericUpDown()
        Me.cboFilter = New System.Windows.Forms.ComboBox()
        Me.numCptY = New System.Windows.Forms.NumericUpDown()
        Me.picReject = New System.Windows.Forms.PictureBox()
        Me.picAccept = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.numDiameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCptX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHoleDiameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCptY, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel2.Size = New System.Drawing.Size(262, 304)
        Me.Panel2.TabIndex = 19
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblZminDef)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblZmaxDef)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblZmax)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblZmin)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDiameter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblHoleDiameter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblHoleY)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblHoleX)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFilter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtZminDef)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtZmaxDef)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtZmax)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtZmin)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtName)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numDiameter)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numCptX)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numHoleDiameter)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboFilter)
        Me.SplitContainer1.Panel2.Controls.Add(Me.numCptY)
        Me.SplitContainer1.Size = New System.Drawing.Size(262, 304)
        Me.SplitContainer1.SplitterDistance = 131
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 17
        '
        'lblZminDef
        '
        Me.lblZminDef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZminDef.AutoEllipsis = True
        Me.lblZminDef.Location = New System.Drawing.Point(2, 149)
        Me.lblZminDef.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZminDef.Name = "lblZminDef"
        Me.lblZminDef.Size = New System.Drawing.Size(123, 21)
        Me.lblZminDef.TabIndex = 56
        Me.lblZminDef.Text = "Start Definition"
        '
        'lblZmaxDef
        '
        Me.lblZmaxDef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZmaxDef.AutoEllipsis = True
        Me.lblZmaxDef.Location = New System.Drawing.Point(2, 178)
        Me.lblZmaxDef.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZmaxDef.Name = "lblZmaxDef"
        Me.lblZmaxDef.Size = New System.Drawing.Size(123, 21)
        Me.lblZmaxDef.TabIndex = 58
        Me.lblZmaxDef.Text = "End Definition"
        '
        'lblZmax
        '
        Me.lblZmax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZmax.AutoEllipsis = True
        Me.lblZmax.Location = New System.Drawing.Point(2, 236)
        Me.lblZmax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZmax.Name = "lblZmax"
        Me.lblZmax.Size = New System.Drawing.Size(123, 21)
        Me.lblZmax.TabIndex = 54
        Me.lblZmax.Text = "End Height (mm)"
        '
        'lblZmin
        '
        Me.lblZmin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZmin.AutoEllipsis = True
        Me.lblZmin.Location = New System.Drawing.Point(2, 207)
        Me.lblZmin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZmin.Name = "lblZmin"
        Me.lblZmin.Size = New System.Drawing.Size(123, 21)
        Me.lblZmin.TabIndex = 53
        Me.lblZmin.Text = "Start Height (mm)"
        '
        'lblDiameter
        '
        Me.lblDiameter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDiameter.AutoEllipsis = True
        Me.lblDiameter.Location = New System.Drawing.Point(2, 91)
        Me.lblDiameter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDiameter.Name = "lblDiameter"
        Me.lblDiameter.Size = New System.Drawing.Size(124, 21)
        Me.lblDiameter.TabIndex = 50
        Me.lblDiameter.Text = "Via Diameter (in/1000)"
        '
        'lblHoleDiameter
        '
        Me.lblHoleDiameter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHoleDiameter.AutoEllipsis = True
        Me.lblHoleDiameter.Location = New System.Drawing.Point(2, 120)
        Me.lblHoleDiameter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHoleDiameter.Name = "lblHoleDiameter"
        Me.lblHoleDiameter.Size = New System.Drawing.Size(124, 21)
        Me.lblHoleDiameter.TabIndex = 48
        Me.lblHoleDiameter.Text = "Hole Diameter (in/1000)"
        '
        'lblHoleY
        '
        Me.lblHoleY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHoleY.AutoEllipsis = True
        Me.lblHoleY.Location = New System.Drawing.Point(2, 62)
        Me.lblHoleY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHoleY.Name = "lblHoleY"
        Me.lblHoleY.Size = New System.Drawing.Size(124, 21)
        Me.lblHoleY.TabIndex = 47
        Me.lblHoleY.Text = "Y Value (in/1000)"
        '
        'lblHoleX
        '
        Me.lblHoleX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHoleX.AutoEllipsis = True
        Me.lblHoleX.Location = New System.Drawing.Point(2, 34)
        Me.lblHoleX.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHoleX.Name = "lblHoleX"
        Me.lblHoleX.Size = New System.Drawing.Size(124, 21)
        Me.lblHoleX.TabIndex = 46
        Me.lblHoleX.Text = "X Value (in/1000)"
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
        Me.lblName.TabIndex = 35
        Me.lblName.Text = "Name"
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoEllipsis = True
        Me.lblFilter.Location = New System.Drawing.Point(2, 265)
        Me.lblFilter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(124, 21)
        Me.lblFilter.TabIndex = 34
        Me.lblFilter.Text = "Filter Status"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(130, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 304)
        Me.Panel1.TabIndex = 17
        '
        'txtZminDef
        '
        Me.txtZminDef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZminDef.Enabled = False
        Me.txtZminDef.Location = New System.Drawing.Point(4, 146)
        Me.txtZminDef.Margin = New System.Windows.Forms.Padding(4)
        Me.txtZminDef.Name = "txtZminDef"
        Me.txtZminDef.Size = New System.Drawing.Size(126, 20)
        Me.txtZminDef.TabIndex = 55
        '
        'txtZmaxDef
        '
        Me.txtZmaxDef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZmaxDef.Enabled = False
        Me.txtZmaxDef.Location = New System.Drawing.Point(4, 175)
        Me.txtZmaxDef.Margin = New System.Windows.Forms.Padding(4)
        Me.txtZmaxDef.Name = "txtZmaxDef"
        Me.txtZmaxDef.Size = New System.Drawing.Size(126, 20)
        Me.txtZmaxDef.TabIndex = 57
        '
        'txtZmax
        '
        Me.txtZmax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZmax.Enabled = False
        Me.txtZmax.Location = New System.Drawing.Point(4, 233)
        Me.txtZmax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtZmax.Name = "txtZmax"
        Me.txtZmax.Size = New System.Drawing.Size(126, 20)
        Me.txtZmax.TabIndex = 52
        '
        'txtZmin
        '
        Me.txtZmin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZmin.Enabled = False
        Me.txtZmin.Location = New System.Drawing.Point(4, 204)
        Me.txtZmin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtZmin.Name = "txtZmin"
        Me.txtZmin.Size = New System.Drawing.Size(126, 20)
        Me.txtZmin.TabIndex = 51
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(4, 4)
        Me.txtName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(126, 20)
        Me.txtName.TabIndex = 36
        '
        'numDiameter
        '
        Me.numDiameter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numDiameter.DecimalPlaces = 4
        Me.numDiameter.Location = New System.Drawing.Point(4, 88)
        Me.numDiameter.Margin = New System.Windows.Forms.Padding(4)
        Me.numDiameter.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numDiameter.Name = "numDiameter"
        Me.numDiameter.Size = New System.Drawing.Size(126, 20)
        Me.numDiameter.TabIndex = 49
        Me.numDiameter.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'numCptX
        '
        Me.numCptX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numCptX.DecimalPlaces = 4
        Me.numCptX.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.numCptX.Location = New System.Drawing.Point(4, 32)
        Me.numCptX.Margin = New System.Windows.Forms.Padding(4)
        Me.numCptX.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numCptX.Minimum = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.numCptX.Name = "numCptX"
        Me.numCptX.Size = New System.Drawing.Size(126, 20)
        Me.numCptX.TabIndex = 43
        '
        'numHoleDiameter
        '
        Me.numHoleDiameter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numHoleDiameter.DecimalPlaces = 4
        Me.numHoleDiameter.Location = New System.Drawing.Point(4, 118)
        Me.numHoleDiameter.Margin = New System.Windows.Forms.Padding(4)
        Me.numHoleDiameter.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numHoleDiameter.Name = "numHoleDiameter"
        Me.numHoleDiameter.Size = New System.Drawing.Size(126, 20)
        Me.numHoleDiameter.TabIndex = 45
        Me.numHoleDiameter.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'cboFilter
        '
        Me.cboFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"Filtered In", "Filtered Out"})
        Me.cboFilter.Location = New System.Drawing.Point(4, 262)
        Me.cboFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(126, 21)
        Me.cboFilter.TabIndex = 35
        '
        'numCptY
        '
        Me.numCptY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numCptY.DecimalPlaces = 4
        Me.numCptY.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.numCptY.Location = New System.Drawing.Point(4, 60)
        Me.numCptY.Margin = New System.Windows.Forms.Padding(4)
        Me.numCptY.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numCptY.Minimum = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.numCptY.Name = "numCptY"
        Me.numCptY.Size = New System.Drawing.Size(126, 20)
        Me.numCptY.TabIndex = 44
        '
        'picReject
        '
        Me.picReject.BackColor = System.Drawing.Color.Transparent
        Me.picReject.Image = CType(resources.GetObject("picReject.Image"), System.Drawing.Image)
        Me.picReject.Location = New System.Drawing.Point(25, 0)
        Me.picReject.Name = "picReject"
        Me.picReject.Size = New System.Drawing.Size(20, 20)
        Me.picReject.TabIndex = 59
        Me.picReject.TabStop = False
        '
        'picAccept
        '
        Me.picAccept.BackColor = System.Drawing.Color.Transparent
        Me.picAccept.Image = CType(resources.GetObject("picAccept.Image"), System.Drawing.Image)
        Me.picAccept.Location = New System.Drawing.Point(0, 0)
        Me.picAccept.Name = "picAccept"
        Me.picAccept.Size = New System.Drawing.Size(20, 20)
        Me.picAccept.TabIndex = 58
        Me.picAccept.TabStop = False
        '
        'ctlVia
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.picReject)
        Me.Controls.Add(Me.picAccept)
        Me.Controls.Add(Me.Panel2)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ctlVia"
        Me.Size = New System.Drawing.Size(262, 355)
        Me.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.numDiameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCptX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHoleDiameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCptY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picReject As System.Windows.Forms.PictureBox
    Friend WithEvents picAccept As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblHoleDiameter As System.Windows.Forms.Label
    Friend WithEvents lblHoleY As System.Windows.Forms.Label
    Friend WithEvents lblHoleX As System.Windows.Forms.Label
    Friend WithEvents numCptX As System.Windows.Forms.NumericUpDown
    Friend WithEvents numHoleDiameter As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCptY As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDiameter As System.Windows.Forms.Label
    Friend WithEvents numDiameter As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblZminDef As System.Windows.Forms.Label
    Friend WithEvents lblZmaxDef As System.Windows.Forms.Label
    Friend WithEvents lblZmax As System.Windows.Forms.Label
    Friend WithEvents lblZmin As System.Windows.Forms.Label
    Friend WithEvents txtZminDef As System.Windows.Forms.TextBox
    Friend WithEvents txtZmaxDef As System.Windows.Forms.TextBox
    Friend WithEvents txtZmax As System.Windows.Forms.TextBox
    Friend WithEvents txtZmin As System.Windows.Forms.TextBox

End Class
