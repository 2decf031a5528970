' Lets the user set or change the password kept in Field1 of the Item record with CatID "0" and
' ItemID "1". OK_Click checks the typed current password against that value, but only when the
' current-password box is enabled. It then validates the new password and writes its
' oReg.encriptThis form back to the file. The clReg passed to the constructor supplies the file
' location, encriptThis and error reporting.
Imports Product_Registration
Imports DataStorageModule

Public Class Options

#Region "Private Declarations"

  ''' <summary>
  ''' Set once by the constructor; every file access and error report in this form goes through it.
  ''' </summary>
  Private oReg As clReg

#End Region

#Region "Event Handlers"

#Region "Form"

  Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

    Try

      ' sPasswordOnFile stays empty when the file cannot be opened or the record read is not the
      ' one with CatID "0" and ItemID "1".
      Dim sPasswordOnFile As String = "", oData As cldata, oDs As clDataSet

      ' When this box is disabled, the current-password check is skipped and the new password is
      ' stored directly.
      If CurrentPasswordTextBox.Enabled Then

        oData = New cldata
        If oData.Open(oReg.DataFilePath, oReg.DataFile) Then
          oDs = oData.GetDataSet("Item")
          If (oDs.getField("CatID") = "0") And (oDs.getField("ItemID") = "1") Then
            sPasswordOnFile = oDs.getField("Field1")
          End If
        End If

        ' The typed text goes through the same encriptThis used when saving, so both sides are
        ' compared in the same form.
        If sPasswordOnFile = oReg.encriptThis(CurrentPasswordTextBox.Text) Then

          ' Mismatch is tested before length, so two different short entries report the mismatch;
          ' "abc1234" typed twice (7 characters) fails the length rule.
          If NewPasswordTextBox.Text <> ReEnteredNewPasswordTextBox.Text Then
            MsgBox("Your New Passwords do not Match." & vbCrLf & vbCrLf & _
                   "Please Try Again.", MsgBoxStyle.Exclamation, Text)
            NewPasswordTextBox.Focus()
            NewPasswordTextBox.SelectAll()
            ReEnteredNewPasswordTextBox.SelectAll()
            Exit Sub
          ElseIf NewPasswordTextBox.Text.Length < 8 Then
            MsgBox("Your New Password Must be at least 8 Characters long." & vbCrLf & vbCrLf & _
                   "Please Try Again.", MsgBoxStyle.Exclamation, Text)
            NewPasswordTextBox.Focus()
            NewPasswordTextBox.SelectAll()
            ReEnteredNewPasswordTextBox.SelectAll()
            Exit Sub
          End If

          ' The file is opened again for the write, separately from the read above.
          oData = New cldata
          If oData.Open(oReg.DataFilePath, oReg.DataFile) Then

            oDs = oData.GetDataSet("Item")
            If (oDs.getField("CatID") = "0") And (oDs.getField("ItemID") = "1") Then

              If oDs.setField("Field1", oReg.encriptThis(NewPasswordTextBox.Text)) Then
                ' A failed save only shows "Not Saved"; the form still closes below.
                If Not oData.Save() Then
                  MsgBox("Not Saved")
                End If
              End If

            End If

          End If

          Me.Close()

        Else
          MsgBox("Your Current Password is Incorrect." & vbCrLf & vbCrLf & _
                 "Please Try Again.", MsgBoxStyle.Exclamation, Text)
          CurrentPasswordTextBox.Focus()
          CurrentPasswordTextBox.SelectAll()
          NewPasswordTextBox.SelectAll()
          ReEnteredNewPasswordTextBox.SelectAll()
        End If

      Else

        If NewPasswordTextBox.Text <> ReEnteredNewPasswordTextBox.Text Then
          MsgBox("Your New Passwords do not Match." & vbCrLf & vbCrLf & _
                 "Please Try Again.", MsgBoxStyle.Exclamation, Text)
          NewPasswordTextBox.Focus()
          NewPasswordTextBox.SelectAll()
          ReEnteredNewPasswordTextBox.SelectAll()
          Exit Sub
        ElseIf NewPasswordTextBox.Text.Length < 8 Then
          MsgBox("Your New Password Must be at least 8 Characters long." & vbCrLf & vbCrLf & _
                 "Please Try Again.", MsgBoxStyle.Exclamation, Text)
          NewPasswordTextBox.Focus()
          NewPasswordTextBox.SelectAll()
          ReEnteredNewPasswordTextBox.SelectAll()
          Exit Sub
        End If

        oData = New cldata
        If oData.Open(oReg.DataFilePath, oReg.DataFile) Then

          oDs = oData.GetDataSet("Item")
          If (oDs.getField("CatID") = "0") And (oDs.getField("ItemID") = "1") Then

            If oDs.setField("Field1", oReg.encriptThis(NewPasswordTextBox.Text)) Then
              If Not oData.Save() Then
                MsgBox("Not Saved")
              End If
            End If

          End If

        End If

        Me.Close()

      End If

    Catch ex As Exception
      ' Any exception is passed to oReg.handleError, and the form stays open.
      oReg.handleError(ex)
    End Try

  End Sub
  Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click

    Me.Close()

  End Sub

#End Region

#End Region

#Region "Public Declarations"

  Sub New(ByRef utilities As clReg)

    oReg = utilities

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

  End Sub

#Region "Functions"
#End Region

#End Region

  Private Sub Options_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Brings the form to the foreground when it is first shown.
    Me.Activate()
  End Sub
End Class
