<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlBoard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlBoard))
        Me.numThickness = New System.Windows.Forms.NumericUpDown()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtBoardPath = New System.Windows.Forms.TextBox()
        Me.txtNoCutouts = New System.Windows.Forms.TextBox()
        Me.txtNoTraces = New System.Windows.Forms.TextBox()
        Me.txtNoFilledAreas = New System.Windows.Forms.TextBox()
        Me.txtNoPads = New System.Windows.Forms.TextBox()
        Me.txtNoNonplated = New System.Windows.Forms.TextBox()
        Me.txtNoPlated = New System.Windows.Forms.TextBox()
        Me.chkUseExisting = New System.Windows.Forms.CheckBox()
        Me.lblCutouts = New System.Windows.Forms.Label()
        Me.lblThickness = New System.Windows.Forms.Label()
        Me.lblTraces = New System.Windows.Forms.Label()
        Me.lblFilledAreas = New System.Windows.Forms.Label()
        Me.lblPads = New System.Windows.Forms.Label()
        Me.lblNonPlatedHoles = New System.Windows.Forms.Label()
        Me.lblPlatedHoles = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblLayers = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtNoLayers = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picReject = New System.Windows.Forms.PictureBox()
        Me.picAccept = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.numThickness, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAccept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numThickness
        '
        Me.numThickness.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.numThickness.DecimalPlaces = 4
        Me.numThickness.Location = New System.Drawing.Point(4, 4)
        Me.numThickness.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numThickness.Name = "numThickness"
        Me.numThickness.Size = New System.Drawing.Size(125, 20)
        Me.numThickness.TabIndex = 50
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.Enabled = False
        Me.btnBrowse.Location = New System.Drawing.Point(107, 227)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(22, 22)
        Me.btnBrowse.TabIndex = 49
        Me.btnBrowse.Text = "..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtBoardPath
        '
        Me.txtBoardPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBoardPath.Enabled = False
        Me.txtBoardPath.Location = New System.Drawing.Point(4, 228)
        Me.txtBoardPath.Name = "txtBoardPath"
        Me.txtBoardPath.Size = New System.Drawing.Size(103, 20)
        Me.txtBoardPath.TabIndex = 48
        '
        'txtNoCutouts
        '
        Me.txtNoCutouts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoCutouts.Enabled = False
        Me.txtNoCutouts.Location = New System.Drawing.Point(4, 60)
        Me.txtNoCutouts.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNoCutouts.Name = "txtNoCutouts"
        Me.txtNoCutouts.Size = New System.Drawing.Size(125, 20)
        Me.txtNoCutouts.TabIndex = 42
        '
        'txtNoTraces
        '
        Me.txtNoTraces.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoTraces.Enabled = False
        Me.txtNoTraces.Location = New System.Drawing.Point(4, 200)
        Me.txtNoTraces.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNoTraces.Name = "txtNoTraces"
        Me.txtNoTraces.Size = New System.Drawing.Size(125, 20)
        Me.txtNoTraces.TabIndex = 47
        '
        'txtNoFilledAreas
        '
        Me.txtNoFilledAreas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoFilledAreas.Enabled = False
        Me.txtNoFilledAreas.Location = New System.Drawing.Point(4, 172)
        Me.txtNoFilledAreas.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNoFilledAreas.Name = "txtNoFilledAreas"
        Me.txtNoFilledAreas.Size = New System.Drawing.Size(125, 20)
        Me.txtNoFilledAreas.TabIndex = 46
        '
        'txtNoPads
        '
        Me.txtNoPads.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoPads.Enabled = False
        Me.txtNoPads.Location = New System.Drawing.Point(4, 144)
        Me.txtNoPads.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNoPads.Name = "txtNoPads"
        Me.txtNoPads.Size = New System.Drawing.Size(125, 20)
        Me.txtNoPads.TabIndex = 45
        '
        'txtNoNonplated
        '
        Me.txtNoNonplated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoNonplated.Enabled = False
        Me.txtNoNonplated.Location = New System.Drawing.Point(4, 116)
        Me.txtNoNonplated.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNoNonplated.Name = "txtNoNonplated"
        Me.txtNoNonplated.Size = New System.Drawing.Size(125, 20)
        Me.txtNoNonplated.TabIndex = 44
        '
        'txtNoPlated
        '
        Me.txtNoPlated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoPlated.Enabled = False
        Me.txtNoPlated.Location = New System.Drawing.Point(4, 88)
        Me.txtNoPlated.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNoPlated.Name = "txtNoPlated"
        Me.txtNoPlated.Size = New System.Drawing.Size(125, 20)
        Me.txtNoPlated.TabIndex = 43
        '
        'chkUseExisting
        '
        Me.chkUseExisting.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUseExisting.AutoEllipsis = True
        Me.chkUseExisting.Location = New System.Drawing.Point(5, 229)
        Me.chkUseExisting.Name = "chkUseExisting"
        Me.chkUseExisting.Size = New System.Drawing.Size(124, 21)
        Me.chkUseExisting.TabIndex = 51
        Me.chkUseExisting.Text = "Use this existing board model:"
        Me.chkUseExisting.UseVisualStyleBackColor = True
        '
        'lblCutouts
        '
        Me.lblCutouts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCutouts.AutoEllipsis = True
        Me.lblCutouts.Location = New System.Drawing.Point(3, 63)
        Me.lblCutouts.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCutouts.Name = "lblCutouts"
        Me.lblCutouts.Size = New System.Drawing.Size(124, 21)
        Me.lblCutouts.TabIndex = 58
        Me.lblCutouts.Text = "No. of cutouts"
        '
        'lblThickness
        '
        Me.lblThickness.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblThickness.AutoEllipsis = True
        Me.lblThickness.Location = New System.Drawing.Point(3, 6)
        Me.lblThickness.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblThickness.Name = "lblThickness"
        Me.lblThickness.Size = New System.Drawing.Size(124, 21)
        Me.lblThickness.TabIndex = 57
        Me.lblThickness.Text = "Thickness (in/1000)"
        '
        'lblTraces
        '
        Me.lblTraces.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTraces.AutoEllipsis = True
        Me.lblTraces.Location = New System.Drawing.Point(3, 203)
        Me.lblTraces.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTraces.Name = "lblTraces"
        Me.lblTraces.Size = New System.Drawing.Size(124, 21)
        Me.lblTraces.TabIndex = 56
        Me.lblTraces.Text = "No. of traces"
        '
        'lblFilledAreas
        '
        Me.lblFilledAreas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilledAreas.AutoEllipsis = True
        Me.lblFilledAreas.Location = New System.Drawing.Point(3, 175)
        Me.lblFilledAreas.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFilledAreas.Name = "lblFilledAreas"
        Me.lblFilledAreas.Size = New System.Drawing.Size(124, 21)
        Me.lblFilledAreas.TabIndex = 55
        Me.lblFilledAreas.Text = "No. of filled areas"
        '
        'lblPads
        '
        Me.lblPads.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPads.AutoEllipsis = True
        Me.lblPads.Location = New System.Drawing.Point(3, 147)
        Me.lblPads.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPads.Name = "lblPads"
        Me.lblPads.Size = New System.Drawing.Size(124, 21)
        Me.lblPads.TabIndex = 54
        Me.lblPads.Text = "No. of pads"
        '
        'lblNonPlatedHoles
        '
        Me.lblNonPlatedHoles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNonPlatedHoles.AutoEllipsis = True
        Me.lblNonPlatedHoles.Location = New System.Drawing.Point(3, 119)
        Me.lblNonPlatedHoles.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNonPlatedHoles.Name = "lblNonPlatedHoles"
        Me.lblNonPlatedHoles.Size = New System.Drawing.Size(124, 21)
        Me.lblNonPlatedHoles.TabIndex = 53
        Me.lblNonPlatedHoles.Text = "No. of non-plated holes"
        '
        'lblPlatedHoles
        '
        Me.lblPlatedHoles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlatedHoles.AutoEllipsis = True
        Me.lblPlatedHoles.Location = New System.Drawing.Point(3, 91)
        Me.lblPlatedHoles.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPlatedHoles.Name = "lblPlatedHoles"
        Me.lblPlatedHoles.Size = New System.Drawing.Size(124, 21)
        Me.lblPlatedHoles.TabIndex = 52
        Me.lblPlatedHoles.Text = "No. of plated holes"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblLayers)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblThickness)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkUseExisting)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblPlatedHoles)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblNonPlatedHoles)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblCutouts)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblPads)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFilledAreas)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblTraces)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel2.Controls.Add(Me.numThickness)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtNoLayers)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnBrowse)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtNoNonplated)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtBoardPath)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtNoPlated)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtNoPads)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtNoFilledAreas)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtNoTraces)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtNoCutouts)
        Me.SplitContainer1.Size = New System.Drawing.Size(262, 303)
        Me.SplitContainer1.SplitterDistance = 131
        Me.SplitContainer1.SplitterIncrement = 4
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 59
        '
        'lblLayers
        '
        Me.lblLayers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLayers.AutoEllipsis = True
        Me.lblLayers.Location = New System.Drawing.Point(3, 35)
        Me.lblLayers.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLayers.Name = "lblLayers"
        Me.lblLayers.Size = New System.Drawing.Size(124, 21)
        Me.lblLayers.TabIndex = 61
        Me.lblLayers.Text = "No. of layers"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(130, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 303)
        Me.Panel1.TabIndex = 59
        '
        'txtNoLayers
        '
        Me.txtNoLayers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoLayers.Enabled = False
        Me.txtNoLayers.Location = New System.Drawing.Point(4, 32)
        Me.txtNoLayers.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNoLayers.Name = "txtNoLayers"
        Me.txtNoLayers.Size = New System.Drawing.Size(125, 20)
        Me.txtNoLayers.TabIndex = 60
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Location = New System.Drawing.Point(0, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(258, 304)
        Me.Panel2.TabIndex = 60
        '
        'picReject
        '
        Me.picReject.BackColor = System.Drawing.Color.Transparent
        Me.picReject.Image = CType(resources.GetObject("picReject.Image"), System.Drawing.Image)
        Me.picReject.Location = New System.Drawing.Point(25, 0)
        Me.picReject.Name = "picReject"
        Me.picReject.Size = New System.Drawing.Size(20, 20)
        Me.picReject.TabIndex = 62
        Me.picReject.TabStop = False
        '
        'picAccept
        '
        Me.picAccept.BackColor = System.Drawing.Color.Transparent
        Me.picAccept.Image = CType(resources.GetObject("picAccept.Image"), System.Drawing.Image)
        Me.picAccept.Location = New System.Drawing.Point(0, 0)
        Me.picAccept.Name = "picAccept"
        Me.picAccept.Size = New System.Drawing.Size(20, 20)
        Me.picAccept.TabIndex = 61
        Me.picAccept.TabStop = False
        '
        'ctlBoard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.picReject)
        Me.Controls.Add(Me.picAccept)
        Me.Controls.Add(Me.Panel2)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ctlBoard"
        Me.Size = New System.Drawing.Size(262, 355)
        CType(Me.numThickness, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents numThickness As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtBoardPath As System.Windows.Forms.TextBox
    Friend WithEvents txtNoCutouts As System.Windows.Forms.TextBox
    Friend WithEvents txtNoTraces As System.Windows.Forms.TextBox
    Friend WithEvents txtNoFilledAreas As System.Windows.Forms.TextBox
    Friend WithEvents txtNoPads As System.Windows.Forms.TextBox
    Friend WithEvents txtNoNonplated As System.Windows.Forms.TextBox
    Friend WithEvents txtNoPlated As System.Windows.Forms.TextBox
    Friend WithEvents chkUseExisting As System.Windows.Forms.CheckBox
    Friend WithEvents lblCutouts As System.Windows.Forms.Label
    Friend WithEvents lblThickness As System.Windows.Forms.Label
    Friend WithEvents lblTraces As System.Windows.Forms.Label
    Friend WithEvents lblFilledAreas As System.Windows.Forms.Label
    Friend WithEvents lblPads As System.Windows.Forms.Label
    Friend WithEvents lblNonPlatedHoles As System.Windows.Forms.Label
    Friend WithEvents lblPlatedHoles As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents picReject As System.Windows.Forms.PictureBox
    Friend WithEvents picAccept As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblLayers As System.Windows.Forms.Label
    Friend WithEvents txtNoLayers As System.Windows.Forms.TextBox
End Class
