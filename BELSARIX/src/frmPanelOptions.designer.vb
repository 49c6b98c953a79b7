<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPanelOptions
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPanelOptions))
    Me.fraTopCap = New System.Windows.Forms.GroupBox()
    Me.Linear_Topcap = New System.Windows.Forms.RadioButton()
    Me.Radius_TopCap = New System.Windows.Forms.RadioButton()
    Me.DoorSwing = New System.Windows.Forms.GroupBox()
    Me.picDoorSwing = New System.Windows.Forms.PictureBox()
    Me.Door_LeftSwing = New System.Windows.Forms.RadioButton()
    Me.Door_RightSwing = New System.Windows.Forms.RadioButton()
    Me.DoorHand = New System.Windows.Forms.GroupBox()
    Me.picDoorHandle = New System.Windows.Forms.PictureBox()
    Me.Door_Lockset = New System.Windows.Forms.RadioButton()
    Me.Door_Knob = New System.Windows.Forms.RadioButton()
    Me.cmdOk = New System.Windows.Forms.Button()
    Me.cmdCancel = New System.Windows.Forms.Button()
    Me.Wood = New System.Windows.Forms.PictureBox()
    Me.Painted = New System.Windows.Forms.PictureBox()
    Me.DoorLuckLeft = New System.Windows.Forms.PictureBox()
    Me.DoorluckRight = New System.Windows.Forms.PictureBox()
    Me.DoorknobLeft = New System.Windows.Forms.PictureBox()
    Me.DoorKnobRight = New System.Windows.Forms.PictureBox()
    Me.Doorknob = New System.Windows.Forms.PictureBox()
    Me.DoorLuck = New System.Windows.Forms.PictureBox()
    Me.Timer = New System.Windows.Forms.Timer(Me.components)
    Me.picTopCap = New System.Windows.Forms.PictureBox()
    Me.fraTopCap.SuspendLayout()
    Me.DoorSwing.SuspendLayout()
    CType(Me.picDoorSwing, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.DoorHand.SuspendLayout()
    CType(Me.picDoorHandle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Wood, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Painted, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DoorLuckLeft, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DoorluckRight, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DoorknobLeft, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DoorKnobRight, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Doorknob, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DoorLuck, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picTopCap, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'fraTopCap
    '
    Me.fraTopCap.Controls.Add(Me.Linear_Topcap)
    Me.fraTopCap.Controls.Add(Me.picTopCap)
    Me.fraTopCap.Controls.Add(Me.Radius_TopCap)
    Me.fraTopCap.Location = New System.Drawing.Point(8, 8)
    Me.fraTopCap.Name = "fraTopCap"
    Me.fraTopCap.Size = New System.Drawing.Size(160, 88)
    Me.fraTopCap.TabIndex = 0
    Me.fraTopCap.TabStop = False
    Me.fraTopCap.Text = "Top Cap"
    '
    'Linear_Topcap
    '
    Me.Linear_Topcap.AutoSize = True
    Me.Linear_Topcap.Location = New System.Drawing.Point(64, 53)
    Me.Linear_Topcap.Name = "Linear_Topcap"
    Me.Linear_Topcap.Size = New System.Drawing.Size(54, 17)
    Me.Linear_Topcap.TabIndex = 1
    Me.Linear_Topcap.Text = "Linear"
    Me.Linear_Topcap.UseVisualStyleBackColor = True
    '
    'Radius_TopCap
    '
    Me.Radius_TopCap.AutoSize = True
    Me.Radius_TopCap.Checked = True
    Me.Radius_TopCap.Location = New System.Drawing.Point(64, 30)
    Me.Radius_TopCap.Name = "Radius_TopCap"
    Me.Radius_TopCap.Size = New System.Drawing.Size(58, 17)
    Me.Radius_TopCap.TabIndex = 0
    Me.Radius_TopCap.TabStop = True
    Me.Radius_TopCap.Text = "Radius"
    Me.Radius_TopCap.UseVisualStyleBackColor = True
    '
    'DoorSwing
    '
    Me.DoorSwing.Controls.Add(Me.picDoorSwing)
    Me.DoorSwing.Controls.Add(Me.Door_LeftSwing)
    Me.DoorSwing.Controls.Add(Me.Door_RightSwing)
    Me.DoorSwing.Location = New System.Drawing.Point(8, 100)
    Me.DoorSwing.Name = "DoorSwing"
    Me.DoorSwing.Size = New System.Drawing.Size(160, 88)
    Me.DoorSwing.TabIndex = 1
    Me.DoorSwing.TabStop = False
    Me.DoorSwing.Text = "Door Swing"
    '
    'picDoorSwing
    '
    Me.picDoorSwing.Image = CType(resources.GetObject("picDoorSwing.Image"), System.Drawing.Image)
    Me.picDoorSwing.Location = New System.Drawing.Point(6, 21)
    Me.picDoorSwing.Name = "picDoorSwing"
    Me.picDoorSwing.Size = New System.Drawing.Size(52, 65)
    Me.picDoorSwing.TabIndex = 4
    Me.picDoorSwing.TabStop = False
    '
    'Door_LeftSwing
    '
    Me.Door_LeftSwing.AutoSize = True
    Me.Door_LeftSwing.Checked = True
    Me.Door_LeftSwing.Location = New System.Drawing.Point(64, 51)
    Me.Door_LeftSwing.Name = "Door_LeftSwing"
    Me.Door_LeftSwing.Size = New System.Drawing.Size(75, 17)
    Me.Door_LeftSwing.TabIndex = 2
    Me.Door_LeftSwing.TabStop = True
    Me.Door_LeftSwing.Text = "Left Swing"
    Me.Door_LeftSwing.UseVisualStyleBackColor = True
    '
    'Door_RightSwing
    '
    Me.Door_RightSwing.AutoSize = True
    Me.Door_RightSwing.Location = New System.Drawing.Point(64, 21)
    Me.Door_RightSwing.Name = "Door_RightSwing"
    Me.Door_RightSwing.Size = New System.Drawing.Size(82, 17)
    Me.Door_RightSwing.TabIndex = 1
    Me.Door_RightSwing.Text = "Right Swing"
    Me.Door_RightSwing.UseVisualStyleBackColor = True
    '
    'DoorHand
    '
    Me.DoorHand.Controls.Add(Me.picDoorHandle)
    Me.DoorHand.Controls.Add(Me.Door_Lockset)
    Me.DoorHand.Controls.Add(Me.Door_Knob)
    Me.DoorHand.Location = New System.Drawing.Point(8, 192)
    Me.DoorHand.Name = "DoorHand"
    Me.DoorHand.Size = New System.Drawing.Size(160, 88)
    Me.DoorHand.TabIndex = 2
    Me.DoorHand.TabStop = False
    Me.DoorHand.Text = "Door Handle"
    '
    'picDoorHandle
    '
    Me.picDoorHandle.Image = CType(resources.GetObject("picDoorHandle.Image"), System.Drawing.Image)
    Me.picDoorHandle.Location = New System.Drawing.Point(6, 30)
    Me.picDoorHandle.Name = "picDoorHandle"
    Me.picDoorHandle.Size = New System.Drawing.Size(54, 47)
    Me.picDoorHandle.TabIndex = 3
    Me.picDoorHandle.TabStop = False
    '
    'Door_Lockset
    '
    Me.Door_Lockset.AutoSize = True
    Me.Door_Lockset.Checked = True
    Me.Door_Lockset.Location = New System.Drawing.Point(64, 53)
    Me.Door_Lockset.Name = "Door_Lockset"
    Me.Door_Lockset.Size = New System.Drawing.Size(63, 17)
    Me.Door_Lockset.TabIndex = 2
    Me.Door_Lockset.TabStop = True
    Me.Door_Lockset.Text = "Lockset"
    Me.Door_Lockset.UseVisualStyleBackColor = True
    '
    'Door_Knob
    '
    Me.Door_Knob.AutoSize = True
    Me.Door_Knob.Location = New System.Drawing.Point(64, 30)
    Me.Door_Knob.Name = "Door_Knob"
    Me.Door_Knob.Size = New System.Drawing.Size(50, 17)
    Me.Door_Knob.TabIndex = 1
    Me.Door_Knob.Text = "Knob"
    Me.Door_Knob.UseVisualStyleBackColor = True
    '
    'cmdOk
    '
    Me.cmdOk.Location = New System.Drawing.Point(174, 12)
    Me.cmdOk.Name = "cmdOk"
    Me.cmdOk.Size = New System.Drawing.Size(60, 30)
    Me.cmdOk.TabIndex = 3
    Me.cmdOk.Text = "&OK"
    Me.cmdOk.UseVisualStyleBackColor = True
    '
    'cmdCancel
    '
    Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancel.Location = New System.Drawing.Point(174, 61)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(60, 30)
    Me.cmdCancel.TabIndex = 4
    Me.cmdCancel.Text = "&Cancel"
    Me.cmdCancel.UseVisualStyleBackColor = True
    '
    'Wood
    '
    Me.Wood.Image = CType(resources.GetObject("Wood.Image"), System.Drawing.Image)
    Me.Wood.Location = New System.Drawing.Point(301, 12)
    Me.Wood.Name = "Wood"
    Me.Wood.Size = New System.Drawing.Size(42, 47)
    Me.Wood.TabIndex = 5
    Me.Wood.TabStop = False
    '
    'Painted
    '
    Me.Painted.Image = CType(resources.GetObject("Painted.Image"), System.Drawing.Image)
    Me.Painted.Location = New System.Drawing.Point(359, 12)
    Me.Painted.Name = "Painted"
    Me.Painted.Size = New System.Drawing.Size(42, 47)
    Me.Painted.TabIndex = 6
    Me.Painted.TabStop = False
    '
    'DoorLuckLeft
    '
    Me.DoorLuckLeft.Image = CType(resources.GetObject("DoorLuckLeft.Image"), System.Drawing.Image)
    Me.DoorLuckLeft.Location = New System.Drawing.Point(301, 73)
    Me.DoorLuckLeft.Name = "DoorLuckLeft"
    Me.DoorLuckLeft.Size = New System.Drawing.Size(52, 65)
    Me.DoorLuckLeft.TabIndex = 7
    Me.DoorLuckLeft.TabStop = False
    '
    'DoorluckRight
    '
    Me.DoorluckRight.Image = CType(resources.GetObject("DoorluckRight.Image"), System.Drawing.Image)
    Me.DoorluckRight.Location = New System.Drawing.Point(359, 73)
    Me.DoorluckRight.Name = "DoorluckRight"
    Me.DoorluckRight.Size = New System.Drawing.Size(52, 65)
    Me.DoorluckRight.TabIndex = 8
    Me.DoorluckRight.TabStop = False
    '
    'DoorknobLeft
    '
    Me.DoorknobLeft.Image = CType(resources.GetObject("DoorknobLeft.Image"), System.Drawing.Image)
    Me.DoorknobLeft.Location = New System.Drawing.Point(417, 73)
    Me.DoorknobLeft.Name = "DoorknobLeft"
    Me.DoorknobLeft.Size = New System.Drawing.Size(52, 65)
    Me.DoorknobLeft.TabIndex = 9
    Me.DoorknobLeft.TabStop = False
    '
    'DoorKnobRight
    '
    Me.DoorKnobRight.Image = CType(resources.GetObject("DoorKnobRight.Image"), System.Drawing.Image)
    Me.DoorKnobRight.Location = New System.Drawing.Point(475, 73)
    Me.DoorKnobRight.Name = "DoorKnobRight"
    Me.DoorKnobRight.Size = New System.Drawing.Size(52, 65)
    Me.DoorKnobRight.TabIndex = 10
    Me.DoorKnobRight.TabStop = False
    '
    'Doorknob
    '
    Me.Doorknob.Image = CType(resources.GetObject("Doorknob.Image"), System.Drawing.Image)
    Me.Doorknob.Location = New System.Drawing.Point(299, 168)
    Me.Doorknob.Name = "Doorknob"
    Me.Doorknob.Size = New System.Drawing.Size(54, 47)
    Me.Doorknob.TabIndex = 11
    Me.Doorknob.TabStop = False
    '
    'DoorLuck
    '
    Me.DoorLuck.Image = CType(resources.GetObject("DoorLuck.Image"), System.Drawing.Image)
    Me.DoorLuck.Location = New System.Drawing.Point(357, 168)
    Me.DoorLuck.Name = "DoorLuck"
    Me.DoorLuck.Size = New System.Drawing.Size(54, 47)
    Me.DoorLuck.TabIndex = 12
    Me.DoorLuck.TabStop = False
    '
    'Timer
    '
    '
    'picTopCap
    '
    Me.picTopCap.Image = CType(resources.GetObject("picTopCap.Image"), System.Drawing.Image)
    Me.picTopCap.Location = New System.Drawing.Point(6, 30)
    Me.picTopCap.Name = "picTopCap"
    Me.picTopCap.Size = New System.Drawing.Size(42, 47)
    Me.picTopCap.TabIndex = 13
    Me.picTopCap.TabStop = False
    '
    'frmPanelOptions
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(238, 287)
    Me.Controls.Add(Me.DoorLuck)
    Me.Controls.Add(Me.Doorknob)
    Me.Controls.Add(Me.DoorKnobRight)
    Me.Controls.Add(Me.DoorknobLeft)
    Me.Controls.Add(Me.DoorluckRight)
    Me.Controls.Add(Me.DoorLuckLeft)
    Me.Controls.Add(Me.Painted)
    Me.Controls.Add(Me.Wood)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.cmdOk)
    Me.Controls.Add(Me.DoorHand)
    Me.Controls.Add(Me.DoorSwing)
    Me.Controls.Add(Me.fraTopCap)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmPanelOptions"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Panel Options"
    Me.TopMost = True
    Me.fraTopCap.ResumeLayout(False)
    Me.fraTopCap.PerformLayout()
    Me.DoorSwing.ResumeLayout(False)
    Me.DoorSwing.PerformLayout()
    CType(Me.picDoorSwing, System.ComponentModel.ISupportInitialize).EndInit()
    Me.DoorHand.ResumeLayout(False)
    Me.DoorHand.PerformLayout()
    CType(Me.picDoorHandle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Wood, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Painted, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DoorLuckLeft, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DoorluckRight, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DoorknobLeft, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DoorKnobRight, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Doorknob, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DoorLuck, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picTopCap, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents fraTopCap As System.Windows.Forms.GroupBox
  Friend WithEvents DoorSwing As System.Windows.Forms.GroupBox
  Friend WithEvents DoorHand As System.Windows.Forms.GroupBox
  Friend WithEvents Linear_Topcap As System.Windows.Forms.RadioButton
  Friend WithEvents Radius_TopCap As System.Windows.Forms.RadioButton
  Friend WithEvents Door_LeftSwing As System.Windows.Forms.RadioButton
  Friend WithEvents Door_RightSwing As System.Windows.Forms.RadioButton
  Friend WithEvents Door_Lockset As System.Windows.Forms.RadioButton
  Friend WithEvents Door_Knob As System.Windows.Forms.RadioButton
  Friend WithEvents cmdOk As System.Windows.Forms.Button
  Friend WithEvents cmdCancel As System.Windows.Forms.Button
  Friend WithEvents picDoorHandle As System.Windows.Forms.PictureBox
  Friend WithEvents picDoorSwing As System.Windows.Forms.PictureBox
  Friend WithEvents Wood As System.Windows.Forms.PictureBox
  Friend WithEvents Painted As System.Windows.Forms.PictureBox
  Friend WithEvents DoorLuckLeft As System.Windows.Forms.PictureBox
  Friend WithEvents DoorluckRight As System.Windows.Forms.PictureBox
  Friend WithEvents DoorknobLeft As System.Windows.Forms.PictureBox
  Friend WithEvents DoorKnobRight As System.Windows.Forms.PictureBox
  Friend WithEvents Doorknob As System.Windows.Forms.PictureBox
  Friend WithEvents DoorLuck As System.Windows.Forms.PictureBox
  Friend WithEvents Timer As System.Windows.Forms.Timer
  Friend WithEvents picTopCap As System.Windows.Forms.PictureBox
End Class
