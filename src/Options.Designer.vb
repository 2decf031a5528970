<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
  Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
  Friend WithEvents OK As System.Windows.Forms.Button
  Friend WithEvents Cancel As System.Windows.Forms.Button

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Options))
    Me.LogoPictureBox = New System.Windows.Forms.PictureBox
    Me.OK = New System.Windows.Forms.Button
    Me.Cancel = New System.Windows.Forms.Button
    Me.CurrentPasswordTextBox = New System.Windows.Forms.TextBox
    Me.PasswordLabel = New System.Windows.Forms.Label
    Me.NewPasswordTextBox = New System.Windows.Forms.TextBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.ReEnteredNewPasswordTextBox = New System.Windows.Forms.TextBox
    Me.Label2 = New System.Windows.Forms.Label
    CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'LogoPictureBox
    '
    Me.LogoPictureBox.Image = CType(resources.GetObject("LogoPictureBox.Image"), System.Drawing.Image)
    Me.LogoPictureBox.InitialImage = CType(resources.GetObject("LogoPictureBox.InitialImage"), System.Drawing.Image)
    Me.LogoPictureBox.Location = New System.Drawing.Point(0, 0)
    Me.LogoPictureBox.Name = "LogoPictureBox"
    Me.LogoPictureBox.Size = New System.Drawing.Size(236, 176)
    Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.LogoPictureBox.TabIndex = 0
    Me.LogoPictureBox.TabStop = False
    '
    'OK
    '
    Me.OK.Location = New System.Drawing.Point(249, 144)
    Me.OK.Name = "OK"
    Me.OK.Size = New System.Drawing.Size(94, 23)
    Me.OK.TabIndex = 3
    Me.OK.Text = "&OK"
    '
    'Cancel
    '
    Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Cancel.Location = New System.Drawing.Point(352, 144)
    Me.Cancel.Name = "Cancel"
    Me.Cancel.Size = New System.Drawing.Size(94, 23)
    Me.Cancel.TabIndex = 4
    Me.Cancel.Text = "&Cancel"
    '
    'CurrentPasswordTextBox
    '
    Me.CurrentPasswordTextBox.Location = New System.Drawing.Point(248, 28)
    Me.CurrentPasswordTextBox.MaxLength = 16
    Me.CurrentPasswordTextBox.Name = "CurrentPasswordTextBox"
    Me.CurrentPasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
    Me.CurrentPasswordTextBox.Size = New System.Drawing.Size(200, 20)
    Me.CurrentPasswordTextBox.TabIndex = 0
    '
    'PasswordLabel
    '
    Me.PasswordLabel.Location = New System.Drawing.Point(248, 8)
    Me.PasswordLabel.Name = "PasswordLabel"
    Me.PasswordLabel.Size = New System.Drawing.Size(198, 23)
    Me.PasswordLabel.TabIndex = 6
    Me.PasswordLabel.Text = "Enter Your Current Password"
    Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NewPasswordTextBox
    '
    Me.NewPasswordTextBox.Location = New System.Drawing.Point(248, 72)
    Me.NewPasswordTextBox.MaxLength = 16
    Me.NewPasswordTextBox.Name = "NewPasswordTextBox"
    Me.NewPasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
    Me.NewPasswordTextBox.Size = New System.Drawing.Size(200, 20)
    Me.NewPasswordTextBox.TabIndex = 1
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(248, 52)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(198, 23)
    Me.Label1.TabIndex = 8
    Me.Label1.Text = "Enter Your New Password"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'ReEnteredNewPasswordTextBox
    '
    Me.ReEnteredNewPasswordTextBox.Location = New System.Drawing.Point(248, 116)
    Me.ReEnteredNewPasswordTextBox.MaxLength = 16
    Me.ReEnteredNewPasswordTextBox.Name = "ReEnteredNewPasswordTextBox"
    Me.ReEnteredNewPasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
    Me.ReEnteredNewPasswordTextBox.Size = New System.Drawing.Size(200, 20)
    Me.ReEnteredNewPasswordTextBox.TabIndex = 2
    '
    'Label2
    '
    Me.Label2.Location = New System.Drawing.Point(248, 96)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(198, 23)
    Me.Label2.TabIndex = 10
    Me.Label2.Text = "Re-Enter Your New Password"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Options
    '
    Me.AcceptButton = Me.OK
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.Cancel
    Me.ClientSize = New System.Drawing.Size(454, 176)
    Me.ControlBox = False
    Me.Controls.Add(Me.ReEnteredNewPasswordTextBox)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.NewPasswordTextBox)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.CurrentPasswordTextBox)
    Me.Controls.Add(Me.PasswordLabel)
    Me.Controls.Add(Me.Cancel)
    Me.Controls.Add(Me.OK)
    Me.Controls.Add(Me.LogoPictureBox)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Options"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Password Reset"
    CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents CurrentPasswordTextBox As System.Windows.Forms.TextBox
  Friend WithEvents PasswordLabel As System.Windows.Forms.Label
  Friend WithEvents NewPasswordTextBox As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents ReEnteredNewPasswordTextBox As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
