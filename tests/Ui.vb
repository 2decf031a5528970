Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Product_Registration

' The tests share the one X display and Application.OpenForms, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test's body on a thread of its own, as the program runs its forms, and answers each
''' modal window that opens (a message, input or dialog box) with the next of the given answers.
''' </summary>
Friend Module Ui

    ''' <summary>
    ''' The text of each window answered, in order: a message box's message, an input box's prompt
    ''' or a form's title.
    ''' </summary>
    Friend ReadOnly Seen As New List(Of String)

    Friend Sub Run(ByVal body As Action, ByVal ParamArray answers() As Action(Of Form))
        Seen.Clear()
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim answered As New HashSet(Of Form)
        Dim failure As Exception = Nothing
        Dim onError As ThreadExceptionEventHandler = Sub(s, e) failure = If(failure, e.Exception)
        Dim thread As New Thread(
            Sub()
                AddHandler Application.ThreadException, onError
                Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler timer.Tick,
                    Sub()
                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                            If f.Modal AndAlso f.Visible AndAlso answered.Add(f) Then
                                Seen.Add(TextOf(f))
                                If pending.Count = 0 Then
                                    failure = If(failure, New Exception("Unexpected window: " & Seen.Last()))
                                    f.DialogResult = DialogResult.Cancel
                                Else
                                    ' Invoked rather than run in the tick, so that a window the
                                    ' answer opens is answered too.
                                    Dim answer As Action(Of Form) = pending.Dequeue()
                                    f.BeginInvoke(Sub() answer(f))
                                End If
                            End If
                        Next
                    End Sub
                timer.Start()
                Try
                    body()
                Catch ex As Exception
                    failure = If(failure, ex)
                End Try
                timer.Dispose()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    f.Dispose()
                Next
                RemoveHandler Application.ThreadException, onError
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        If Not thread.Join(TimeSpan.FromSeconds(120)) Then failure = If(failure, New TimeoutException("The test's windows did not finish."))
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
        Assert.Empty(pending)
    End Sub

    Private Function TextOf(ByVal f As Form) As String
        Dim message = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If message IsNot Nothing Then Return message.GetValue(f)
        Dim label = f.Controls.OfType(Of Label)().FirstOrDefault()
        Return If(label Is Nothing, f.Text, label.Text)
    End Function

    ''' <summary>Closes a message box with the given button.</summary>
    Friend Function Press(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    ''' <summary>Types the text into an input box and presses OK.</summary>
    Friend Function Type(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of TextBox)().Single().Text = text
                   f.DialogResult = DialogResult.OK
               End Sub
    End Function

    ''' <summary>
    ''' A copy of the shipped vault file in a folder of its own, and a clReg behind the licence
    ''' check that points at it.
    ''' </summary>
    Friend Function TrialOnCopy() As clReg
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Dim reg As New clReg With {.TrialDaysLeft = 30, .DataFilePath = folder}
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, reg.DataFile), IO.Path.Combine(folder, reg.DataFile))
        Return reg
    End Function

    ''' <summary>Starts Main on the vault file as the program does.</summary>
    Friend Function Open(ByVal reg As clReg) As Main
        Dim main As New Main(reg)
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Fills the item dialog's first field and notes and presses OK.</summary>
    Friend Function Fill(ByVal field1 As String, Optional ByVal notes As String = "") As Action(Of Form)
        Return Sub(f)
                   Dim dialog = DirectCast(f, NewItem)
                   dialog.Field1TextBox.Text = field1
                   dialog.NotesTextBox.Text = notes
                   dialog.OK.PerformClick()
               End Sub
    End Function

    ''' <summary>Selects the category of that name in Main's tree.</summary>
    Friend Sub SelectCategory(ByVal main As Main, ByVal name As String)
        main.tvSecrets.SelectedNode = main.tvSecrets.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = name)
    End Sub

    ''' <summary>The texts in Main's list, in order.</summary>
    Friend Function Listed(ByVal main As Main) As String()
        Return main.lvSecrets.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>The Item table of the vault file as it is on disk.</summary>
    Friend Function StoredItems(ByVal reg As clReg) As DataTable
        Dim stored As New DataSet
        stored.ReadXml(IO.Path.Combine(reg.DataFilePath, reg.DataFile))
        Return stored.Tables("Item")
    End Function

End Module
