<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewItem
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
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
  Friend WithEvents Field1Label As System.Windows.Forms.Label
  Friend WithEvents Field1TextBox As System.Windows.Forms.TextBox
  Friend WithEvents Field2Label As System.Windows.Forms.Label
  Friend WithEvents Field2TextBox As System.Windows.Forms.TextBox
  Friend WithEvents Field3Label As System.Windows.Forms.Label
  Friend WithEvents Field3TextBox As System.Windows.Forms.TextBox
  Friend WithEvents Field4Label As System.Windows.Forms.Label
  Friend WithEvents Field4TextBox As System.Windows.Forms.TextBox
  Friend WithEvents Field5Label As System.Windows.Forms.Label
  Friend WithEvents Field5TextBox As System.Windows.Forms.TextBox
  Friend WithEvents Field6Label As System.Windows.Forms.Label
  Friend WithEvents Field6TextBox As System.Windows.Forms.TextBox
  Friend WithEvents Field7Label As System.Windows.Forms.Label
  Friend WithEvents Field7TextBox As System.Windows.Forms.TextBox
  Friend WithEvents NotesLabel As System.Windows.Forms.Label
  Friend WithEvents NotesTextBox As System.Windows.Forms.TextBox
  Friend WithEvents ItemPictureBox As System.Windows.Forms.PictureBox
  Friend WithEvents LoadPictureButton As System.Windows.Forms.Button
  Friend WithEvents OK As System.Windows.Forms.Button
  Friend WithEvents Cancel As System.Windows.Forms.Button
  Friend WithEvents OpenPictureDialog As System.Windows.Forms.OpenFileDialog

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.Field1Label = New System.Windows.Forms.Label
    Me.Field1TextBox = New System.Windows.Forms.TextBox
    Me.Field2Label = New System.Windows.Forms.Label
    Me.Field2TextBox = New System.Windows.Forms.TextBox
    Me.Field3Label = New System.Windows.Forms.Label
    Me.Field3TextBox = New System.Windows.Forms.TextBox
    Me.Field4Label = New System.Windows.Forms.Label
    Me.Field4TextBox = New System.Windows.Forms.TextBox
    Me.Field5Label = New System.Windows.Forms.Label
    Me.Field5TextBox = New System.Windows.Forms.TextBox
    Me.Field6Label = New System.Windows.Forms.Label
    Me.Field6TextBox = New System.Windows.Forms.TextBox
    Me.Field7Label = New System.Windows.Forms.Label
    Me.Field7TextBox = New System.Windows.Forms.TextBox
    Me.NotesLabel = New System.Windows.Forms.Label
    Me.NotesTextBox = New System.Windows.Forms.TextBox
    Me.ItemPictureBox = New System.Windows.Forms.PictureBox
    Me.LoadPictureButton = New System.Windows.Forms.Button
    Me.OK = New System.Windows.Forms.Button
    Me.Cancel = New System.Windows.Forms.Button
    Me.OpenPictureDialog = New System.Windows.Forms.OpenFileDialog
    CType(Me.ItemPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Field1Label
    '
    Me.Field1Label.Location = New System.Drawing.Point(12, 15)
    Me.Field1Label.Name = "Field1Label"
    Me.Field1Label.Size = New System.Drawing.Size(120, 20)
    Me.Field1Label.TabIndex = 0
    Me.Field1Label.Text = "Field 1"
    '
    'Field1TextBox
    '
    Me.Field1TextBox.Location = New System.Drawing.Point(140, 12)
    Me.Field1TextBox.Name = "Field1TextBox"
    Me.Field1TextBox.Size = New System.Drawing.Size(240, 20)
    Me.Field1TextBox.TabIndex = 1
    '
    'Field2Label
    '
    Me.Field2Label.Location = New System.Drawing.Point(12, 41)
    Me.Field2Label.Name = "Field2Label"
    Me.Field2Label.Size = New System.Drawing.Size(120, 20)
    Me.Field2Label.TabIndex = 2
    Me.Field2Label.Text = "Field 2"
    '
    'Field2TextBox
    '
    Me.Field2TextBox.Location = New System.Drawing.Point(140, 38)
    Me.Field2TextBox.Name = "Field2TextBox"
    Me.Field2TextBox.Size = New System.Drawing.Size(240, 20)
    Me.Field2TextBox.TabIndex = 3
    '
    'Field3Label
    '
    Me.Field3Label.Location = New System.Drawing.Point(12, 67)
    Me.Field3Label.Name = "Field3Label"
    Me.Field3Label.Size = New System.Drawing.Size(120, 20)
    Me.Field3Label.TabIndex = 4
    Me.Field3Label.Text = "Field 3"
    '
    'Field3TextBox
    '
    Me.Field3TextBox.Location = New System.Drawing.Point(140, 64)
    Me.Field3TextBox.Name = "Field3TextBox"
    Me.Field3TextBox.Size = New System.Drawing.Size(240, 20)
    Me.Field3TextBox.TabIndex = 5
    '
    'Field4Label
    '
    Me.Field4Label.Location = New System.Drawing.Point(12, 93)
    Me.Field4Label.Name = "Field4Label"
    Me.Field4Label.Size = New System.Drawing.Size(120, 20)
    Me.Field4Label.TabIndex = 6
    Me.Field4Label.Text = "Field 4"
    '
    'Field4TextBox
    '
    Me.Field4TextBox.Location = New System.Drawing.Point(140, 90)
    Me.Field4TextBox.Name = "Field4TextBox"
    Me.Field4TextBox.Size = New System.Drawing.Size(240, 20)
    Me.Field4TextBox.TabIndex = 7
    '
    'Field5Label
    '
    Me.Field5Label.Location = New System.Drawing.Point(12, 119)
    Me.Field5Label.Name = "Field5Label"
    Me.Field5Label.Size = New System.Drawing.Size(120, 20)
    Me.Field5Label.TabIndex = 8
    Me.Field5Label.Text = "Field 5"
    '
    'Field5TextBox
    '
    Me.Field5TextBox.Location = New System.Drawing.Point(140, 116)
    Me.Field5TextBox.Name = "Field5TextBox"
    Me.Field5TextBox.Size = New System.Drawing.Size(240, 20)
    Me.Field5TextBox.TabIndex = 9
    '
    'Field6Label
    '
    Me.Field6Label.Location = New System.Drawing.Point(12, 145)
    Me.Field6Label.Name = "Field6Label"
    Me.Field6Label.Size = New System.Drawing.Size(120, 20)
    Me.Field6Label.TabIndex = 10
    Me.Field6Label.Text = "Field 6"
    '
    'Field6TextBox
    '
    Me.Field6TextBox.Location = New System.Drawing.Point(140, 142)
    Me.Field6TextBox.Name = "Field6TextBox"
    Me.Field6TextBox.Size = New System.Drawing.Size(240, 20)
    Me.Field6TextBox.TabIndex = 11
    '
    'Field7Label
    '
    Me.Field7Label.Location = New System.Drawing.Point(12, 171)
    Me.Field7Label.Name = "Field7Label"
    Me.Field7Label.Size = New System.Drawing.Size(120, 20)
    Me.Field7Label.TabIndex = 12
    Me.Field7Label.Text = "Field 7"
    '
    'Field7TextBox
    '
    Me.Field7TextBox.Location = New System.Drawing.Point(140, 168)
    Me.Field7TextBox.Name = "Field7TextBox"
    Me.Field7TextBox.Size = New System.Drawing.Size(240, 20)
    Me.Field7TextBox.TabIndex = 13
    '
    'NotesLabel
    '
    Me.NotesLabel.Location = New System.Drawing.Point(12, 197)
    Me.NotesLabel.Name = "NotesLabel"
    Me.NotesLabel.Size = New System.Drawing.Size(120, 20)
    Me.NotesLabel.TabIndex = 14
    Me.NotesLabel.Text = "Notes"
    '
    'NotesTextBox
    '
    Me.NotesTextBox.AcceptsReturn = True
    Me.NotesTextBox.Location = New System.Drawing.Point(140, 194)
    Me.NotesTextBox.Multiline = True
    Me.NotesTextBox.Name = "NotesTextBox"
    Me.NotesTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.NotesTextBox.Size = New System.Drawing.Size(240, 80)
    Me.NotesTextBox.TabIndex = 15
    '
    'ItemPictureBox
    '
    Me.ItemPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.ItemPictureBox.Location = New System.Drawing.Point(392, 12)
    Me.ItemPictureBox.Name = "ItemPictureBox"
    Me.ItemPictureBox.Size = New System.Drawing.Size(200, 200)
    Me.ItemPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.ItemPictureBox.TabStop = False
    '
    'LoadPictureButton
    '
    Me.LoadPictureButton.Location = New System.Drawing.Point(392, 220)
    Me.LoadPictureButton.Name = "LoadPictureButton"
    Me.LoadPictureButton.Size = New System.Drawing.Size(200, 23)
    Me.LoadPictureButton.TabIndex = 16
    Me.LoadPictureButton.Text = "&Load Picture ..."
    '
    'OK
    '
    Me.OK.Location = New System.Drawing.Point(398, 286)
    Me.OK.Name = "OK"
    Me.OK.Size = New System.Drawing.Size(94, 23)
    Me.OK.TabIndex = 17
    Me.OK.Text = "&OK"
    '
    'Cancel
    '
    Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Cancel.Location = New System.Drawing.Point(498, 286)
    Me.Cancel.Name = "Cancel"
    Me.Cancel.Size = New System.Drawing.Size(94, 23)
    Me.Cancel.TabIndex = 18
    Me.Cancel.Text = "&Cancel"
    '
    'OpenPictureDialog
    '
    Me.OpenPictureDialog.Filter = "Pictures|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
    Me.OpenPictureDialog.Title = "Load Picture"
    '
    'NewItem
    '
    Me.AcceptButton = Me.OK
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.Cancel
    Me.ClientSize = New System.Drawing.Size(604, 321)
    Me.Controls.Add(Me.Field1Label)
    Me.Controls.Add(Me.Field1TextBox)
    Me.Controls.Add(Me.Field2Label)
    Me.Controls.Add(Me.Field2TextBox)
    Me.Controls.Add(Me.Field3Label)
    Me.Controls.Add(Me.Field3TextBox)
    Me.Controls.Add(Me.Field4Label)
    Me.Controls.Add(Me.Field4TextBox)
    Me.Controls.Add(Me.Field5Label)
    Me.Controls.Add(Me.Field5TextBox)
    Me.Controls.Add(Me.Field6Label)
    Me.Controls.Add(Me.Field6TextBox)
    Me.Controls.Add(Me.Field7Label)
    Me.Controls.Add(Me.Field7TextBox)
    Me.Controls.Add(Me.NotesLabel)
    Me.Controls.Add(Me.NotesTextBox)
    Me.Controls.Add(Me.ItemPictureBox)
    Me.Controls.Add(Me.LoadPictureButton)
    Me.Controls.Add(Me.OK)
    Me.Controls.Add(Me.Cancel)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "NewItem"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Item"
    CType(Me.ItemPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
