' Stand-in for the maker's registration library (Product_Registration.clReg), which can't be had.
' No licence server can be reached here: nothing is ever registered and no trial is granted; only a
' test's own call sets TrialDaysLeft. It holds only the members that the program calls.
Imports System.Security.Cryptography
Imports System.Text

Namespace Global.Product_Registration

    Public Class clReg

        Private Shared ReadOnly Key As Byte() = Encoding.ASCII.GetBytes("MySecretsVault-stand-in-key-0032")
        Private Shared ReadOnly IV As Byte() = Encoding.ASCII.GetBytes("MySecretsVault16")
        Private Shared ReadOnly Tips As String() = {
            "Select a category in the tree, then use File > New to add an item to it.",
            "Double-click an item in the list to open and change it.",
            "Select several items and press Delete to remove them together.",
            "Use File > Password Reset to set the master password of your vault."}

        Private ReadOnly oInfo As New ApplicationServices.AssemblyInfo(GetType(clReg).Assembly)
        Private iTip As Integer = 0

        Public Property TrialDaysLeft As Integer = 0
        Public Property DataFilePath As String = Application.StartupPath
        Public Property DataFile As String = "MySecretsVault.dat"

        Public ReadOnly Property IsRegistered As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property RegName As String
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property MajorFailure As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property IsValidTrial As Boolean
            Get
                Return TrialDaysLeft > 0
            End Get
        End Property

        Public ReadOnly Property ProductName As String
            Get
                Return oInfo.ProductName
            End Get
        End Property

        Public Sub showRegistrationForm()
            If InputBox("Your name:", "Register " & ProductName) = "" Then Return
            InputBox("Your registration key:", "Register " & ProductName)
            MsgBox("The key can't be accepted: no licence server can confirm it.", MsgBoxStyle.Exclamation, ProductName)
        End Sub

        ''' <summary>
        ''' The newest version is read from the file named by the UpdateVersionFile setting,
        ''' relative to the program's folder unless it is a full path.
        ''' </summary>
        Public Function showUpdateForm() As DialogResult
            Dim file As String = IO.Path.Combine(Application.StartupPath, Global.MySecretsVault.My.Settings.UpdateVersionFile)
            If IO.File.Exists(file) Then
                Dim newest As New Version(IO.File.ReadAllText(file).Trim())
                If newest > oInfo.Version Then
                    If MsgBox("Version " & newest.ToString() & " is available." & vbCrLf & "Close " & ProductName & " to install it?",
                              MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ProductName) = MsgBoxResult.Yes Then Return DialogResult.OK
                    Return DialogResult.Cancel
                End If
            End If
            MsgBox("Your installed version " & oInfo.Version.ToString() & " is current.", MsgBoxStyle.Information, ProductName)
            Return DialogResult.Cancel
        End Function

        Public Sub showSupportForm()
            MsgBox(ProductName & " version " & oInfo.Version.ToString() & vbCrLf & vbCrLf &
                   "For help, read README.md, which comes with the program.", MsgBoxStyle.Information, ProductName & " Support")
        End Sub

        Public Sub ShowTipOfDay(ByVal showAlways As Boolean)
            MsgBox(Tips(iTip), MsgBoxStyle.Information, "Tip of the Day")
            iTip = (iTip + 1) Mod Tips.Length
        End Sub

        Public Sub handleError(ByVal ex As Exception)
            MsgBox(ex.Message, MsgBoxStyle.Critical, ProductName)
        End Sub

        Public Function encriptThis(ByVal text As String) As String
            If text = "" Then Return ""
            Using aes As Aes = Aes.Create()
                Dim data As Byte() = Encoding.UTF8.GetBytes(text)
                Return Convert.ToBase64String(aes.CreateEncryptor(Key, IV).TransformFinalBlock(data, 0, data.Length))
            End Using
        End Function

        Public Function decriptThis(ByVal text As String) As String
            If text = "" Then Return ""
            Using aes As Aes = Aes.Create()
                Dim data As Byte() = Convert.FromBase64String(text)
                Return Encoding.UTF8.GetString(aes.CreateDecryptor(Key, IV).TransformFinalBlock(data, 0, data.Length))
            End Using
        End Function

    End Class

End Namespace
