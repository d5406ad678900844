<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlGroup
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
      Me.tabControl = New System.Windows.Forms.TabControl()
      Me.tbNonPlated = New System.Windows.Forms.TabPage()
      Me.lvNonPlated = New System.Windows.Forms.ListView()
      Me.tbPlated = New System.Windows.Forms.TabPage()
      Me.lvPlated = New System.Windows.Forms.ListView()
      Me.tbComponents = New System.Windows.Forms.TabPage()
      Me.lvComponents = New System.Windows.Forms.ListView()
      Me.tbAnnotations = New System.Windows.Forms.TabPage()
      Me.lvAnnotations = New System.Windows.Forms.ListView()
      Me.tbOutlines = New System.Windows.Forms.TabPage()
      Me.lvOutlines = New System.Windows.Forms.ListView()
      Me.tbPads = New System.Windows.Forms.TabPage()
      Me.lvPads = New System.Windows.Forms.ListView()
      Me.tbFilledAreas = New System.Windows.Forms.TabPage()
      Me.lvFilledAreas = New System.Windows.Forms.ListView()
      Me.tbVias = New System.Windows.Forms.TabPage()
      Me.lvVias = New System.Windows.Forms.ListView()
      Me.tbTraces = New System.Windows.Forms.TabPage()
      Me.lvTraces = New System.Windows.Forms.ListView()
      Me.tbLayers = New System.Windows.Forms.TabPage()
      Me.lvLayers = New System.Windows.Forms.ListView()
      Me.tbBoardOutlines = New System.Windows.Forms.TabPage()
      Me.lvBoardOutlines = New System.Windows.Forms.ListView()
      Me.tabControl.SuspendLayout()
      Me.tbNonPlated.SuspendLayout()
      Me.tbPlated.SuspendLayout()
      Me.tbComponents.SuspendLayout()
      Me.tbAnnotations.SuspendLayout()
      Me.tbOutlines.SuspendLayout()
      Me.tbPads.SuspendLayout()
      Me.tbFilledAreas.SuspendLayout()
      Me.tbVias.SuspendLayout()
      Me.tbTraces.SuspendLayout()
      Me.tbLayers.SuspendLayout()
      Me.tbBoardOutlines.SuspendLayout()
      Me.SuspendLayout()
      '
      'tabControl
      '
      Me.tabControl.Controls.Add(Me.tbNonPlated)
      Me.tabControl.Controls.Add(Me.tbPlated)
      Me.tabControl.Controls.Add(Me.tbComponents)
      Me.tabControl.Controls.Add(Me.tbAnnotations)
      Me.tabControl.Controls.Add(Me.tbOutlines)
      Me.tabControl.Controls.Add(Me.tbPads)
      Me.tabControl.Controls.Add(Me.tbFilledAreas)
      Me.tabControl.Controls.Add(Me.tbVias)
      Me.tabControl.Controls.Add(Me.tbTraces)
      Me.tabControl.Controls.Add(Me.tbLayers)
      Me.tabControl.Controls.Add(Me.tbBoardOutlines)
      Me.tabControl.Dock = System.Windows.Forms.DockStyle.Fill
      Me.tabControl.Location = New System.Drawing.Point(0, 0)
      Me.tabControl.Name = "tabControl"
      Me.tabControl.SelectedIndex = 0
      Me.tabControl.Size = New System.Drawing.Size(400, 250)
      Me.tabControl.TabIndex = 0
      '
      'tbNonPlated
      '
      Me.tbNonPlated.Controls.Add(Me.lvNonPlated)
      Me.tbNonPlated.Location = New System.Drawing.Point(4, 22)
      Me.tbNonPlated.Name = "tbNonPlated"
      Me.tbNonPlated.Size = New System.Drawing.Size(392, 224)
      Me.tbNonPlated.TabIndex = 0
      Me.tbNonPlated.Text = "Non-Plated Holes"
      Me.tbNonPlated.UseVisualStyleBackColor = True
      '
      'lvNonPlated
      '
      Me.lvNonPlated.Dock = System.Windows.Forms.DockStyle.Fill
      Me.lvNonPlated.FullRowSelect = True
      Me.lvNonPlated.HideSelection = False
      Me.lvNonPlated.Location = New System.Drawing.Point(0, 0)
      Me.lvNonPlated.Name = "lvNonPlated"
      Me.lvNonPlated.Size = New System.Drawing.Size(392, 224)
      Me.lvNonPlated.TabIndex = 0
      Me.lvNonPlated.UseCompatibleStateImageBehavior = False
      Me.lvNonPlated.View = System.Windows.Forms.View.Details
      '
      'tbPlated
      '
      Me.tbPlated.Controls.Add(Me.lvPlated)
      Me.tbPlated.Location = New System.Drawing.Point(4, 22)
      Me.tbPlated.Name = "tbPlated"
      Me.tbPlated.Size = New System.Drawing.Size(392, 224)
      Me.tbPlated.TabIndex = 1
      Me.tbPlated.Text = "Plated Holes"
      Me.tbPlated.UseVisualStyleBackColor = True
      '
      'lvPlated
      '
      Me.lvPlated.Dock = System.Windows.Forms.DockStyle.Fill
      Me.lvPlated.FullRowSelect = True
      Me.lvPlated.HideSelection = False
      Me.lvPlated.Location = New System.Drawing.Point(0, 0)
      Me.lvPlated.Name = "lvPlated"
      Me.lvPlated.Size = New System.Drawing.Size(392, 224)
      Me.lvPlated.TabIndex = 0
      Me.lvPlated.UseCompatibleStateImageBehavior = False
      Me.lvPlated.View = System.Windows.Forms.View.Details
      '
      'tbComponents
      '
      Me.tbComponents.Controls.Add(Me.lvComponents)
      Me.tbComponents.Location = New System.Drawing.Point(4, 22)
      Me.tbComponents.Name = "tbComponents"
      Me.tbComponents.Size = New System.Drawing.Size(392, 224)
      Me.tbComponents.TabIndex = 2
      Me.tbComponents.Text = "Components"
      Me.tbComponents.UseVisualStyleBackColor = True
      '
      'lvComponents
      '
      Me.lvComponents.Dock = System.Windows.Forms.DockStyle.Fill
      Me.lvComponents.FullRowSelect = True
      Me.lvComponents.HideSelection = False
      Me.lvComponents.Location = New System.Drawing.Point(0, 0)
      Me.lvComponents.Name = "lvComponents"
      Me.lvComponents.Size = New System.Drawing.Size(392, 224)
      Me.lvComponents.TabIndex = 0
      Me.lvComponents.UseCompatibleStateImageBehavior = False
      Me.lvComponents.View = System.Windows.Forms.View.Details
      '
      'tbAnnotations
      '
      Me.tbAnnotations.Controls.Add(Me.lvAnnotations)
      Me.tbAnnotations.Location = New System.Drawing.Point(4, 22)
      Me.tbAnnotations.Name = "tbAnnotations"
      Me.tbAnnotations.Size = New System.Drawing.Size(392, 224)
      Me.tbAnnotations.TabIndex = 3
      Me.tbAnnotations.Text = "Notes"
      Me.tbAnnotations.UseVisualStyleBackColor = True
      '
      'lvAnnotations
      '
      Me.lvAnnotations.Dock = System.Windows.Forms.DockStyle.Fill
      Me.lvAnnotations.FullRowSelect = True
      Me.lvAnnotations.HideSelection = False
      Me.lvAnnotations.Location = New System.Drawing.Point(0, 0)
      Me.lvAnnotations.Name = "lvAnnotations"
      Me.lvAnnotations.Size = New System.Drawing.Size(392, 224)
      Me.lvAnnotations.TabIndex = 0
      Me.lvAnnotations.UseCompatibleStateImageBehavior = False
      Me.lvAnnotations.View = System.Windows.Forms.View.Details
      '
      'tbOutlines
      '
      Me.tbOutlines.Controls.Add(Me.lvOutlines)
      Me.tbOutlines.Location = New System.Drawing.Point(4, 22)
      Me.tbOutlines.Name = "tbOutlines"
      Me.tbOutlines.Size = New System.Drawing.Size(392, 224)
      Me.tbOutlines.TabIndex = 4
      Me.tbOutlines.Text = "Outlines"
      Me.tbOutlines.UseVisualStyleBackColor = True
      '
      'lvOutlines
      '
      Me.lvOutlines.Dock = System.Windows.Forms.DockStyle.Fill
      Me.lvOutlines.FullRowSelect = True
      Me.lvOutlines.HideSelection = False
      Me.lvOutlines.Location = New System.Drawing.Point(0, 0)
      Me.lvOutlines.Name = "lvOutlines"
      Me.lvOutlines.Size = New System.Drawing.Size(392, 224)
      Me.lvOutlines.TabIndex = 0
      Me.lvOutlines.UseCompatibleStateImageBehavior = False
      Me.lvOutlines.View = System.Windows.Forms.View.Details
      '
      'tbPads
      '
      Me.tbPads.Controls.Add(Me.lvPads)
      Me.tbPads.Location = New System.Drawing.Point(4, 22)
      Me.tbPads.Name = "tbPads"
      Me.tbPads.Size = New System.Drawing.Size(392, 224)
      Me.tbPads.TabIndex = 5
      Me.tbPads.Text = "Pads"
      Me.tbPads.UseVisualStyleBackColor = True
      '
      'lvPads
      '
      Me.lvPads.Dock = System.Windows.Forms.DockStyle.Fill
      Me.lvPads.FullRowSelect = True
      Me.lvPads.HideSelection = False
      Me.lvPads.Location = New System.Drawing.Point(0, 0)
      Me.lvPads.Name = "lvPads"
      Me.lvPads.Size = New System.Drawing.Size(392, 224)
      Me.lvPads.TabIndex = 0
      Me.lvPads.UseCompatibleStateImageBehavior = False
      Me.lvPads.View = System.Windows.Forms.View.Details
      '
      'tbFilledAreas
      '
      Me.tbFilledAreas.Controls.Add(Me.lvFilledAreas)
      Me.tbFilledAreas.Location = New System.Drawing.Point(4, 22)
      Me.tbFilledAreas.Name = "tbFilledAreas"
      Me.tbFilledAreas.Size = New System.Drawing.Size(392, 224)
      Me.tbFilledAreas.TabIndex = 6
      Me.tbFilledAreas.Text = "Filled Areas"
      Me.tbFilledAreas.UseVisualStyleBackColor = True
      '
      'lvFilledAreas
      '
      Me.lvFilledAreas.Dock = System.Windows.Forms.DockStyle.Fill
      Me.lvFilledAreas.FullRowSelect = True
      Me.lvFilledAreas.HideSelection = False
      Me.lvFilledAreas.Location = New System.Drawing.Point(0, 0)
      Me.lvFilledAreas.Name = "lvFilledAreas"
      Me.lvFilledAreas.Size = New System.Drawing.Size(392, 224)
      Me.lvFilledAreas.TabIndex = 0
      Me.lvFilledAreas.UseCompatibleStateImageBehavior = False
      Me.lvFilledAreas.View = System.Windows.Forms.View.Details
      '
      'tbVias
      '
      Me.tbVias.Controls.Add(Me.lvVias)
      Me.tbVias.Location = New System.Drawing.Point(4, 22)
      Me.tbVias.Name = "tbVias"
      Me.tbVias.Size = New System.Drawing.Size(392, 224)
      Me.tbVias.TabIndex = 7
      Me.tbVias.Text = "Vias"
      Me.tbVias.UseVisualStyleBackColor = True
      '
      'lvVias
      '
      Me.lvVias.Dock = System.Windows.Forms.DockStyle.Fill
      Me.lvVias.FullRowSelect = True
      Me.lvVias.HideSelection = False
      Me.lvVias.Location = New System.Drawing.Point(0, 0)
      Me.lvVias.Name = "lvVias"
      Me.lvVias.Size = New System.Drawing.Size(392, 224)
      Me.lvVias.TabIndex = 0
      Me.lvVias.UseCompatibleStateImageBehavior = False
      Me.lvVias.View = System.Windows.Forms.View.Details
      '
      'tbTraces
      '
      Me.tbTraces.Controls.Add(Me.lvTraces)
      Me.tbTraces.Location = New System.Drawing.Point(4, 22)
      Me.tbTraces.Name = "tbTraces"
      Me.tbTraces.Size = New System.Drawing.Size(392, 224)
      Me.tbTraces.TabIndex = 8
      Me.tbTraces.Text = "Traces"
      Me.tbTraces.UseVisualStyleBackColor = True
      '
      'lvTraces
      '
      Me.lvTraces.Dock = System.Windows.Forms.DockStyle.Fill
      Me.lvTraces.FullRowSelect = True
      Me.lvTraces.HideSelection = False
      Me.lvTraces.Location = New System.Drawing.Point(0, 0)
      Me.lvTraces.Name = "lvTraces"
      Me.lvTraces.Size = New System.Drawing.Size(392, 224)
      Me.lvTraces.TabIndex = 0
      Me.lvTraces.UseCompatibleStateImageBehavior = False
      Me.lvTraces.View = System.Windows.Forms.View.Details
      '
      'tbLayers
      '
      Me.tbLayers.Controls.Add(Me.lvLayers)
      Me.tbLayers.Location = New System.Drawing.Point(4, 22)
      Me.tbLayers.Name = "tbLayers"
      Me.tbLayers.Size = New System.Drawing.Size(392, 224)
      Me.tbLayers.TabIndex = 9
      Me.tbLayers.Text = "Layers"
      Me.tbLayers.UseVisualStyleBackColor = True
      '
      'lvLayers
      '
      Me.lvLayers.Dock = System.Windows.Forms.DockStyle.Fill
      Me.lvLayers.FullRowSelect = True
      Me.lvLayers.HideSelection = False
      Me.lvLayers.Location = New System.Drawing.Point(0, 0)
      Me.lvLayers.Name = "lvLayers"
      Me.lvLayers.Size = New System.Drawing.Size(392, 224)
      Me.lvLayers.TabIndex = 0
      Me.lvLayers.UseCompatibleStateImageBehavior = False
      Me.lvLayers.View = System.Windows.Forms.View.Details
      '
      'tbBoardOutlines
      '
      Me.tbBoardOutlines.Controls.Add(Me.lvBoardOutlines)
      Me.tbBoardOutlines.Location = New System.Drawing.Point(4, 22)
      Me.tbBoardOutlines.Name = "tbBoardOutlines"
      Me.tbBoardOutlines.Size = New System.Drawing.Size(392, 224)
      Me.tbBoardOutlines.TabIndex = 10
      Me.tbBoardOutlines.Text = "Board Outlines"
      Me.tbBoardOutlines.UseVisualStyleBackColor = True
      '
      'lvBoardOutlines
      '
      Me.lvBoardOutlines.Dock = System.Windows.Forms.DockStyle.Fill
      Me.lvBoardOutlines.FullRowSelect = True
      Me.lvBoardOutlines.HideSelection = False
      Me.lvBoardOutlines.Location = New System.Drawing.Point(0, 0)
      Me.lvBoardOutlines.Name = "lvBoardOutlines"
      Me.lvBoardOutlines.Size = New System.Drawing.Size(392, 224)
      Me.lvBoardOutlines.TabIndex = 0
      Me.lvBoardOutlines.UseCompatibleStateImageBehavior = False
      Me.lvBoardOutlines.View = System.Windows.Forms.View.Details
      '
      'ctlGroup
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.Controls.Add(Me.tabControl)
      Me.Name = "ctlGroup"
      Me.Size = New System.Drawing.Size(400, 250)
      Me.tabControl.ResumeLayout(False)
      Me.tbNonPlated.ResumeLayout(False)
      Me.tbPlated.ResumeLayout(False)
      Me.tbComponents.ResumeLayout(False)
      Me.tbAnnotations.ResumeLayout(False)
      Me.tbOutlines.ResumeLayout(False)
      Me.tbPads.ResumeLayout(False)
      Me.tbFilledAreas.ResumeLayout(False)
      Me.tbVias.ResumeLayout(False)
      Me.tbTraces.ResumeLayout(False)
      Me.tbLayers.ResumeLayout(False)
      Me.tbBoardOutlines.ResumeLayout(False)
      Me.ResumeLayout(False)

   End Sub
   Friend WithEvents tabControl As System.Windows.Forms.TabControl
   Friend WithEvents tbNonPlated As System.Windows.Forms.TabPage
   Friend WithEvents tbPlated As System.Windows.Forms.TabPage
   Friend WithEvents tbComponents As System.Windows.Forms.TabPage
   Friend WithEvents tbAnnotations As System.Windows.Forms.TabPage
   Friend WithEvents tbOutlines As System.Windows.Forms.TabPage
   Friend WithEvents tbPads As System.Windows.Forms.TabPage
   Friend WithEvents tbFilledAreas As System.Windows.Forms.TabPage
   Friend WithEvents tbVias As System.Windows.Forms.TabPage
   Friend WithEvents tbTraces As System.Windows.Forms.TabPage
   Friend WithEvents tbLayers As System.Windows.Forms.TabPage
   Friend WithEvents tbBoardOutlines As System.Windows.Forms.TabPage
End Class
