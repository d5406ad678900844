<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlTrace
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
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlTrace))
            Me.lblFilter = New System.Windows.Forms.Label()
            Me.cboFilter = New System.Windows.Forms.ComboBox()
            Me.lblTraceName = New System.Windows.Forms.Label()
            Me.txtTraceName = New System.Windows.Forms.TextBox()
            Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
            Me.Panel1 = New System.Windows.Forms.Panel()
            Me.Panel2 = New System.Windows.Forms.Panel()
            Me.picReject = New System.Windows.Forms.PictureBox()
            Me.picAccept = New System.Windows.Forms.PictureBox()
            Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
            Me.lblLayer = New System.Windows.Forms.Label()
            Me.cboLayer = New System.Windows.Forms.ComboBox()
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
            'lblTraceName
            '
            Me.lblTraceName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.lblTraceName.AutoEllipsis = True
            Me.lblTraceName.Location = New System.Drawing.Point(2, 7)
            Me.lblTraceName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblTraceName.Name = "lblTraceName"
            Me.lblTraceName.Size = New System.Drawing.Size(124, 21)
            Me.lblTraceName.TabIndex = 5
            Me.lblTraceName.Text = "Trace Name"
            '
            'txtTraceName
            '
            Me.txtTraceName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txtTraceName.Location = New System.Drawing.Point(4, 4)
            Me.txtTraceName.Margin = New System.Windows.Forms.Padding(4)
            Me.txtTraceName.Name = "txtTraceName"
            Me.txtTraceName.Size = New System.Drawing.Size(123, 20)
            Me.txtTraceName.TabIndex = 0
            '
            'SplitContainer1
            '
            Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
            Me.SplitContainer1.Name = "SplitContainer1"
            '
            'SplitContainer1.Panel1
            '
            Me.SplitContainer1.Panel1.Controls.Add(Me.lblLayer)
            Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
            Me.SplitContainer1.Panel1.Controls.Add(Me.lblTraceName)
            Me.SplitContainer1.Panel1.Controls.Add(Me.lblFilter)
            '
            'SplitContainer1.Panel2
            '
            Me.SplitContainer1.Panel2.Controls.Add(Me.txtLayer)
            Me.SplitContainer1.Panel2.Controls.Add(Me.txtTraceName)
            Me.SplitContainer1.Panel2.Controls.Add(Me.cboLayer)
            Me.SplitContainer1.Panel2.Controls.Add(Me.cboFilter)
            Me.SplitContainer1.Size = New System.Drawing.Size(262, 304)
            Me.SplitContainer1.SplitterDistance = 131
            Me.SplitContainer1.SplitterWidth = 2
            Me.SplitContainer1.TabIndex = 17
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
            'Panel2
            '
            Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Panel2.Controls.Add(Me.SplitContainer1)
            Me.Panel2.Location = New System.Drawing.Point(0, 25)
            Me.Panel2.Name = "Panel2"
            Me.Panel2.Size = New System.Drawing.Size(262, 304)
            Me.Panel2.TabIndex = 18
            '
            'picReject
            '
            Me.picReject.BackColor = System.Drawing.Color.Transparent
            Me.picReject.Image = CType(resources.GetObject("picReject.Image"), System.Drawing.Image)
            Me.picReject.Location = New System.Drawing.Point(25, 0)
            Me.picReject.Name = "picReject"
            Me.picReject.Size = New System.Drawing.Size(20, 20)
            Me.picReject.TabIndex = 57
            Me.picReject.TabStop = False
            '
            'picAccept
            '
            Me.picAccept.BackColor = System.Drawing.Color.Transparent
            Me.picAccept.Image = CType(resources.GetObject("picAccept.Image"), System.Drawing.Image)
            Me.picAccept.Location = New System.Drawing.Point(0, 0)
            Me.picAccept.Name = "picAccept"
            Me.picAccept.Size = New System.Drawing.Size(20, 20)
            Me.picAccept.TabIndex = 56
            Me.picAccept.TabStop = False
            '
            'lblLayer
            '
            Me.lblLayer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.lblLayer.AutoEllipsis = True
            Me.lblLayer.Location = New System.Drawing.Point(2, 63)
            Me.lblLayer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblLayer.Name = "lblLayer"
            Me.lblLayer.Size = New System.Drawing.Size(124, 21)
            Me.lblLayer.TabIndex = 43
            Me.lblLayer.Text = "Layer"
            '
            'cboLayer
            '
            Me.cboLayer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.cboLayer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboLayer.FormattingEnabled = True
            Me.cboLayer.Items.AddRange(New Object() {"Top", "Bottom"})
            Me.cboLayer.Location = New System.Drawing.Point(4, 117)
            Me.cboLayer.Margin = New System.Windows.Forms.Padding(4)
            Me.cboLayer.Name = "cboLayer"
            Me.cboLayer.Size = New System.Drawing.Size(123, 21)
            Me.cboLayer.TabIndex = 44
            Me.cboLayer.Visible = False
            '
            'txtLayer
            '
            Me.txtLayer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txtLayer.Enabled = False
            Me.txtLayer.Location = New System.Drawing.Point(4, 60)
            Me.txtLayer.Margin = New System.Windows.Forms.Padding(4)
            Me.txtLayer.Name = "txtLayer"
            Me.txtLayer.Size = New System.Drawing.Size(123, 20)
            Me.txtLayer.TabIndex = 45
            '
            'ctlTrace
            '
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
            Me.BackColor = System.Drawing.SystemColors.Control
            Me.Controls.Add(Me.picReject)
            Me.Controls.Add(Me.picAccept)
            Me.Controls.Add(Me.Panel2)
            Me.Margin = New System.Windows.Forms.Padding(4)
            Me.Name = "ctlTrace"
            Me.Size = New System.Drawing.Size(262, 355)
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
      Friend WithEvents lblTraceName As System.Windows.Forms.Label
      Friend WithEvents txtTraceName As System.Windows.Forms.TextBox
      Friend WithEvents lblFilter As System.Windows.Forms.Label
      Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
      Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
      Friend WithEvents Panel1 As System.Windows.Forms.Panel
      Friend WithEvents Panel2 As System.Windows.Forms.Panel
      Friend WithEvents picReject As System.Windows.Forms.PictureBox
      Friend WithEvents picAccept As System.Windows.Forms.PictureBox
      Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblLayer As Label
    Friend WithEvents cboLayer As ComboBox
    Friend WithEvents txtLayer As TextBox
End Class
