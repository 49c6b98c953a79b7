<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportToExcel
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
    Me.bntClose = New System.Windows.Forms.Button
    Me.bntSave = New System.Windows.Forms.Button
    Me.bntOk = New System.Windows.Forms.Button
    Me.GroupBox3 = New System.Windows.Forms.GroupBox
    Me.bntOpen = New System.Windows.Forms.Button
    Me.txtBook = New System.Windows.Forms.TextBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.cmbSize = New System.Windows.Forms.ComboBox
    Me.bntExist = New System.Windows.Forms.Button
    Me.bntNew = New System.Windows.Forms.Button
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.lstPanelTypes = New System.Windows.Forms.CheckedListBox
    Me.GroupBox3.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'bntClose
    '
    Me.bntClose.Location = New System.Drawing.Point(247, 233)
    Me.bntClose.Name = "bntClose"
    Me.bntClose.Size = New System.Drawing.Size(64, 26)
    Me.bntClose.TabIndex = 11
    Me.bntClose.Text = "Close"
    Me.bntClose.UseVisualStyleBackColor = True
    '
    'bntSave
    '
    Me.bntSave.Location = New System.Drawing.Point(132, 233)
    Me.bntSave.Name = "bntSave"
    Me.bntSave.Size = New System.Drawing.Size(64, 26)
    Me.bntSave.TabIndex = 10
    Me.bntSave.Text = "Save"
    Me.bntSave.UseVisualStyleBackColor = True
    '
    'bntOk
    '
    Me.bntOk.Location = New System.Drawing.Point(17, 233)
    Me.bntOk.Name = "bntOk"
    Me.bntOk.Size = New System.Drawing.Size(64, 26)
    Me.bntOk.TabIndex = 9
    Me.bntOk.Text = "Export"
    Me.bntOk.UseVisualStyleBackColor = True
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.bntOpen)
    Me.GroupBox3.Controls.Add(Me.txtBook)
    Me.GroupBox3.Controls.Add(Me.Label2)
    Me.GroupBox3.Location = New System.Drawing.Point(6, 182)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(311, 40)
    Me.GroupBox3.TabIndex = 8
    Me.GroupBox3.TabStop = False
    '
    'bntOpen
    '
    Me.bntOpen.Location = New System.Drawing.Point(281, 12)
    Me.bntOpen.Name = "bntOpen"
    Me.bntOpen.Size = New System.Drawing.Size(24, 23)
    Me.bntOpen.TabIndex = 2
    Me.bntOpen.Text = "..."
    Me.bntOpen.UseVisualStyleBackColor = True
    '
    'txtBook
    '
    Me.txtBook.Location = New System.Drawing.Point(65, 13)
    Me.txtBook.Name = "txtBook"
    Me.txtBook.Size = New System.Drawing.Size(216, 20)
    Me.txtBook.TabIndex = 1
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(3, 16)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(60, 13)
    Me.Label2.TabIndex = 0
    Me.Label2.Text = "Workbook:"
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.Label1)
    Me.GroupBox2.Controls.Add(Me.cmbSize)
    Me.GroupBox2.Controls.Add(Me.bntExist)
    Me.GroupBox2.Controls.Add(Me.bntNew)
    Me.GroupBox2.Location = New System.Drawing.Point(166, 11)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(148, 165)
    Me.GroupBox2.TabIndex = 7
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Export Options"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(21, 114)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(30, 13)
    Me.Label1.TabIndex = 3
    Me.Label1.Text = "Size:"
    '
    'cmbSize
    '
    Me.cmbSize.FormattingEnabled = True
    Me.cmbSize.Items.AddRange(New Object() {"100%", "25%", "50%", "75%"})
    Me.cmbSize.Location = New System.Drawing.Point(54, 111)
    Me.cmbSize.Name = "cmbSize"
    Me.cmbSize.Size = New System.Drawing.Size(84, 21)
    Me.cmbSize.TabIndex = 2
    Me.cmbSize.Text = "100%"
    '
    'bntExist
    '
    Me.bntExist.Location = New System.Drawing.Point(6, 63)
    Me.bntExist.Name = "bntExist"
    Me.bntExist.Size = New System.Drawing.Size(135, 24)
    Me.bntExist.TabIndex = 1
    Me.bntExist.Text = "Exist Workbook"
    Me.bntExist.UseVisualStyleBackColor = True
    '
    'bntNew
    '
    Me.bntNew.Location = New System.Drawing.Point(6, 19)
    Me.bntNew.Name = "bntNew"
    Me.bntNew.Size = New System.Drawing.Size(135, 24)
    Me.bntNew.TabIndex = 0
    Me.bntNew.Text = "New Workbook"
    Me.bntNew.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.lstPanelTypes)
    Me.GroupBox1.Location = New System.Drawing.Point(11, 11)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(148, 165)
    Me.GroupBox1.TabIndex = 6
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Panel Types"
    '
    'lstPanelTypes
    '
    Me.lstPanelTypes.CheckOnClick = True
    Me.lstPanelTypes.FormattingEnabled = True
    Me.lstPanelTypes.Location = New System.Drawing.Point(6, 20)
    Me.lstPanelTypes.Name = "lstPanelTypes"
    Me.lstPanelTypes.Size = New System.Drawing.Size(136, 139)
    Me.lstPanelTypes.TabIndex = 0
    '
    'frmExportToExcel
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(329, 266)
    Me.Controls.Add(Me.bntClose)
    Me.Controls.Add(Me.bntSave)
    Me.Controls.Add(Me.bntOk)
    Me.Controls.Add(Me.GroupBox3)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.Name = "frmExportToExcel"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Exporting to Excel"
    Me.TopMost = True
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents bntClose As System.Windows.Forms.Button
  Friend WithEvents bntSave As System.Windows.Forms.Button
  Friend WithEvents bntOk As System.Windows.Forms.Button
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents bntOpen As System.Windows.Forms.Button
  Friend WithEvents txtBook As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents cmbSize As System.Windows.Forms.ComboBox
  Friend WithEvents bntExist As System.Windows.Forms.Button
  Friend WithEvents bntNew As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents lstPanelTypes As System.Windows.Forms.CheckedListBox
End Class
