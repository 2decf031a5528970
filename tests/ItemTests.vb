''' <summary>
''' New and Open through the item dialog, pictures, and the About box.
''' </summary>
Public Class ItemTests

    <Fact>
    Public Sub NewStoresTheItemEncryptedAndListsIt()
        ' The clReg is made outside Run so that the vault file it points at can still be read once
        ' Run has returned and every window is gone.
        Dim reg = Ui.TrialOnCopy()
        Ui.Run(Sub()
                   Dim main = Ui.Open(reg)
                   Ui.SelectCategory(main, "Web Sites")
                   ' Each New opens one item dialog, and the three answers below take them in
                   ' turn: the first is filled and saved, the second is cancelled, and the third
                   ' is filled with example.net.
                   main.NewToolStripMenuItem.PerformClick()
                   main.NewToolStripMenuItem.PerformClick()
                   main.NewToolStripMenuItem.PerformClick()
                   ' The cancelled second dialog adds nothing to the list, so only the two saved
                   ' items show, in the order they were made.
                   Assert.Equal({"example.org", "example.net"}, Ui.Listed(main))
                   main.Close()

                   ' A fresh Main reads the vault file again, so seeing the same list proves that
                   ' both items were written to disk.
                   main = Ui.Open(reg)
                   Ui.SelectCategory(main, "Web Sites")
                   Assert.Equal({"example.org", "example.net"}, Ui.Listed(main))
               End Sub,
               Sub(f)
                   Dim dialog = DirectCast(f, NewItem)
                   Assert.Equal({"Site Name", "Address", "User Name", "Password", "E-Mail", "Question", "Answer"},
                                {dialog.Field1Label.Text, dialog.Field2Label.Text, dialog.Field3Label.Text, dialog.Field4Label.Text,
                                 dialog.Field5Label.Text, dialog.Field6Label.Text, dialog.Field7Label.Text})
                   ' Web Sites keeps no pictures, so the picture box stays hidden in its dialog.
                   Assert.False(dialog.ItemPictureBox.Visible)
                   dialog.Field1TextBox.Text = "example.org"
                   dialog.Field4TextBox.Text = "s3cret"
                   dialog.NotesTextBox.Text = "my note"
                   dialog.OK.PerformClick()
               End Sub,
               Sub(f) DirectCast(f, NewItem).Cancel.PerformClick(),
               Ui.Fill("example.net"))
        Dim rows = Ui.StoredItems(reg).Rows
        ' One row was already in the shipped file, and the two saved items add one each while the
        ' cancelled one adds none, so 1 + 2 = 3.
        Assert.Equal(3, rows.Count)
        ' Each field is encrypted on its own, and empty fields stay the empty string because
        ' encriptThis returns "" for empty text; the row begins with ItemID 2, and its last column
        ' holds no picture.
        Assert.Equal({"2", "1", reg.encriptThis("example.org"), "", "", reg.encriptThis("s3cret"), "", "", "", reg.encriptThis("my note"), ""}, rows(1).ItemArray)
        ' The cancelled item took no ItemID, so the next saved item gets 3, right after 2.
        Assert.Equal("3", rows(2)("ItemID"))
    End Sub

    <Fact>
    Public Sub OpenShowsTheStoredValuesAndSavesAChange()
        Dim reg = Ui.TrialOnCopy()
        Ui.Run(Sub()
                   Dim main = Ui.Open(reg)
                   Ui.SelectCategory(main, "Software")
                   main.NewToolStripMenuItem.PerformClick()
                   ' The first Open shows the item just added and renames it to Editor 2; the
                   ' second changes the name but cancels.
                   main.OpenToolStripMenuItem.PerformClick()
                   main.OpenToolStripMenuItem.PerformClick()
                   ' There is still only one item, named Editor 2: Open changed the existing item
                   ' instead of adding one, and the cancelled change was dropped.
                   Assert.Equal({"Editor 2"}, Ui.Listed(main))
                   main.Close()

                   main = Ui.Open(reg)
                   Ui.SelectCategory(main, "Software")
                   ' After Main is reopened from disk, the third dialog checks that the saved name
                   ' came back and the cancelled one did not.
                   main.OpenToolStripMenuItem.PerformClick()
               End Sub,
               Ui.Fill("Editor", "bought online"),
               Sub(f)
                   Dim dialog = DirectCast(f, NewItem)
                   Assert.Equal("Editor", dialog.Field1TextBox.Text)
                   Assert.Equal("bought online", dialog.NotesTextBox.Text)
                   dialog.Field1TextBox.Text = "Editor 2"
                   dialog.OK.PerformClick()
               End Sub,
               Sub(f)
                   Dim dialog = DirectCast(f, NewItem)
                   dialog.Field1TextBox.Text = "Changed"
                   dialog.Cancel.PerformClick()
               End Sub,
               Sub(f)
                   Dim dialog = DirectCast(f, NewItem)
                   Assert.Equal("Editor 2", dialog.Field1TextBox.Text)
                   dialog.Cancel.PerformClick()
               End Sub)
        Dim rows = Ui.StoredItems(reg).Rows
        ' The shipped row plus the one item: saving an opened item rewrites its row rather than
        ' adding another.
        Assert.Equal(2, rows.Count)
        Assert.Equal(reg.encriptThis("Editor 2"), rows(1)("Field1"))
    End Sub

    <Fact>
    Public Sub APictureLoadedInTheDialogIsStoredAndShownAgain()
        Dim reg = Ui.TrialOnCopy()
        ' A 40 by 30 PNG is written next to the vault copy for the file dialog to load.
        Dim picture = IO.Path.Combine(reg.DataFilePath, "photo.png")
        Using bitmap As New Bitmap(40, 30)
            bitmap.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Ui.Run(Sub()
                   Dim main = Ui.Open(reg)
                   Ui.SelectCategory(main, "Pictures")
                   main.NewToolStripMenuItem.PerformClick()
                   main.Close()

                   main = Ui.Open(reg)
                   Ui.SelectCategory(main, "Pictures")
                   main.OpenToolStripMenuItem.PerformClick()
               End Sub,
               Sub(f)
                   Dim dialog = DirectCast(f, NewItem)
                   ' The file dialog this opens is modal, so the click waits here while the next
                   ' answer fills it in; only after that are the name typed and OK pressed.
                   dialog.LoadPictureButton.PerformClick()
                   dialog.Field1TextBox.Text = "Holiday"
                   dialog.OK.PerformClick()
               End Sub,
               Sub(f)
                   ' The file dialog's editable combo box takes the file name, and its accept
                   ' button loads that file.
                   f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = picture
                   DirectCast(f.AcceptButton, Button).PerformClick()
               End Sub,
               Sub(f)
                   Dim dialog = DirectCast(f, NewItem)
                   ' Pictures keeps images, so the box is shown, and a size equal to the PNG
                   ' written above proves that the picture came back from the vault file.
                   Assert.True(dialog.ItemPictureBox.Visible)
                   Assert.Equal(New Size(40, 30), dialog.ItemPictureBox.Image.Size)
                   dialog.Cancel.PerformClick()
               End Sub)
    End Sub

End Class
