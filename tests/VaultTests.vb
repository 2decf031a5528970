Imports System.Reflection

''' <summary>
''' Browsing, deleting and the password reset on a copy of the shipped vault file.
''' </summary>
Public Class VaultTests

    ''' <summary>
    ''' These are the categories of the shipped vault file, in the order that both the tree and the
    ''' root's list show them.
    ''' </summary>
    Private Shared ReadOnly Categories As String() = {"Web Sites", "Pictures", "Software", "General"}

    <Fact>
    Public Sub BrowseListsTheCategoriesAndOpensOne()
        Ui.Run(Sub()
                   Dim main = Ui.Open(Ui.TrialOnCopy())
                   Assert.Equal(Categories, main.tvSecrets.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                   Assert.Equal(Categories, Ui.Listed(main))
                   ' At the root no category is selected, so New, Open and Delete are all off.
                   Assert.False(main.NewToolStripMenuItem.Enabled)
                   Assert.False(main.OpenToolStripMenuItem.Enabled)
                   Assert.False(main.DeleteToolStripMenuItem.Enabled)

                   main.lvSecrets.Items(1).Selected = True
                   ' DoubleClick can't be raised from outside the control, so the protected
                   ' OnDoubleClick is called on the list by reflection, with Pictures, item 1,
                   ' selected.
                   GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.lvSecrets, {EventArgs.Empty})
                   Assert.Equal("Pictures", main.tvSecrets.SelectedNode.Text)
                   ' Pictures holds no items in the shipped file; New is now on for the category,
                   ' while Open and Delete stay off until an item is selected.
                   Assert.Empty(Ui.Listed(main))
                   Assert.True(main.NewToolStripMenuItem.Enabled)
                   Assert.False(main.OpenToolStripMenuItem.Enabled)
                   Assert.False(main.DeleteToolStripMenuItem.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedItemFromListAndFile()
        Ui.Run(Sub()
                   Dim reg = Ui.TrialOnCopy()
                   Dim main = Ui.Open(reg)
                   Ui.SelectCategory(main, "Web Sites")
                   main.NewToolStripMenuItem.PerformClick()
                   main.NewToolStripMenuItem.PerformClick()
                   ' Only the first item is selected, so a single confirmation is asked and the
                   ' second item stays.
                   main.lvSecrets.Items(0).Selected = True
                   main.lvSecrets.Items(1).Selected = False
                   main.DeleteToolStripMenuItem.PerformClick()
                   ' Seen(0) and Seen(1) belong to the two item dialogs; the third window is the
                   ' confirmation, which names the item in quotes.
                   Assert.Contains("""first""", Ui.Seen(2))
                   Assert.Equal({"second"}, Ui.Listed(main))
                   main.Close()

                   main = Ui.Open(reg)
                   Ui.SelectCategory(main, "Web Sites")
                   Assert.Equal({"second"}, Ui.Listed(main))
                   ' The file holds the shipped row plus the item that stayed.
                   Assert.Equal(2, Ui.StoredItems(reg).Rows.Count)
               End Sub, Ui.Fill("first"), Ui.Fill("second"), Ui.Press(DialogResult.Yes))
    End Sub

    <Fact>
    Public Sub DeleteAllDeletesEverySelectedItemAfterTheFirstYes()
        Ui.Run(Sub()
                   Dim reg = Ui.TrialOnCopy()
                   Dim main = Ui.Open(reg)
                   Ui.SelectCategory(main, "General")
                   For i = 1 To 3
                       main.NewToolStripMenuItem.PerformClick()
                   Next
                   For Each item As ListViewItem In main.lvSecrets.Items
                       item.Selected = True
                   Next
                   ' Run fails on any window left without an answer and on any answer left unused,
                   ' so exactly two confirmations appear here: Yes for the first item, then Yes to
                   ' the Delete All question, which removes the other two without asking.
                   main.DeleteToolStripMenuItem.PerformClick()
                   Assert.Empty(Ui.Listed(main))
                   ' Only the shipped row is left in the file.
                   Assert.Equal(1, Ui.StoredItems(reg).Rows.Count)
               End Sub, Ui.Fill("a"), Ui.Fill("b"), Ui.Fill("c"), Ui.Press(DialogResult.Yes), Ui.Press(DialogResult.Yes))
    End Sub

    <Fact>
    Public Sub DeleteAfterNoKeepsThatItemAndAsksAboutTheNext()
        Ui.Run(Sub()
                   Dim main = Ui.Open(Ui.TrialOnCopy())
                   Ui.SelectCategory(main, "General")
                   main.NewToolStripMenuItem.PerformClick()
                   main.NewToolStripMenuItem.PerformClick()
                   For Each item As ListViewItem In main.lvSecrets.Items
                       item.Selected = True
                   Next
                   ' No to a keeps it and moves on to b; Yes to b is followed by the Delete All
                   ' question, and No there ends the deletion with a still listed.
                   main.DeleteToolStripMenuItem.PerformClick()
                   Assert.Contains("""b""", Ui.Seen(3))
                   Assert.Equal("Do you want to Delete All Items?", Ui.Seen(4))
                   Assert.Equal({"a"}, Ui.Listed(main))
               End Sub, Ui.Fill("a"), Ui.Fill("b"), Ui.Press(DialogResult.No), Ui.Press(DialogResult.Yes), Ui.Press(DialogResult.No))
    End Sub

    ''' <summary>Types the passwords into the Password Reset dialog and presses OK.</summary>
    Private Shared Sub Reset(ByVal options As Options, ByVal current As String, ByVal newPassword As String, ByVal again As String)
        options.CurrentPasswordTextBox.Text = current
        options.NewPasswordTextBox.Text = newPassword
        options.ReEnteredNewPasswordTextBox.Text = again
        ' A refused entry shows a message and leaves the dialog open, so the same dialog can take
        ' the next call.
        options.OK.PerformClick()
    End Sub

    <Fact>
    Public Sub PasswordResetStoresTheNewPasswordAndAsksForItNextTime()
        Dim reg = Ui.TrialOnCopy()
        Ui.Run(Sub()
                   Dim main = Ui.Open(reg)
                   main.OptionsToolStripMenuItem.PerformClick()
                   ' There are two resets: the first sets a password, and the second must give
                   ' that password as the current one.
                   main.OptionsToolStripMenuItem.PerformClick()
               End Sub,
               Sub(f)
                   Dim options = DirectCast(f, Options)
                   ' The mismatch is refused first; then the matching but five-letter passwords
                   ' fail the eight-character rule, and each refusal message is closed by one of
                   ' the two Press answers that follow.
                   Reset(options, "", "password1", "password2")
                   Reset(options, "", "short", "short")
                   Assert.True(options.Visible)
                   ' Row 0's Field1 holds the master password and is still empty, so neither
                   ' refused try was saved; the next call succeeds with an empty current password
                   ' while none is set.
                   Assert.Equal("", Ui.StoredItems(reg).Rows(0)("Field1"))
                   Reset(options, "", "password1", "password1")
                   Assert.False(options.Visible)
               End Sub,
               Ui.Press(DialogResult.OK), Ui.Press(DialogResult.OK),
               Sub(f)
                   Dim options = DirectCast(f, Options)
                   ' The empty current password is now wrong, and the refusal is closed by the
                   ' last Press answer.
                   Reset(options, "", "password2", "password2")
                   Assert.True(options.Visible)
                   Reset(options, "password1", "password2", "password2")
                   Assert.False(options.Visible)
               End Sub,
               Ui.Press(DialogResult.OK))
        ' Seen(0) and Seen(3) are the two Options dialogs, and the refusal messages sit between
        ' them.
        Assert.StartsWith("Your New Passwords do not Match.", Ui.Seen(1))
        Assert.StartsWith("Your New Password Must be at least 8 Characters long.", Ui.Seen(2))
        Assert.StartsWith("Your Current Password is Incorrect.", Ui.Seen(4))
        ' The master password is stored encrypted, the same way as the item fields.
        Assert.Equal(reg.encriptThis("password2"), Ui.StoredItems(reg).Rows(0)("Field1"))
    End Sub

    <Fact>
    Public Sub AVaultFileThatCannotBeWrittenShowsTheCallersMessage()
        Dim reg = Ui.TrialOnCopy()
        Ui.Run(Sub()
                   Dim main = Ui.Open(reg)
                   ' A read lock with FileShare.Read lets the vault be read but not written, so
                   ' the save in the reset fails; the lock lasts only while the Options dialog is
                   ' open.
                   Using lock As New IO.FileStream(IO.Path.Combine(reg.DataFilePath, reg.DataFile), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                       main.OptionsToolStripMenuItem.PerformClick()
                   End Using
               End Sub, Sub(f) Reset(DirectCast(f, Options), "", "password1", "password1"), Ui.Press(DialogResult.OK))
        ' Save catches the write error and returns False, so the message comes from the program
        ' itself, right after Options at Seen(0).
        Assert.Equal("Not Saved", Ui.Seen(1))
    End Sub

End Class
