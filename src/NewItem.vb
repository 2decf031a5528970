''' <summary>
''' Dialog that shows one item of a category under the category's field names. OK copies the values
''' into oItem; the caller saves them with cCat.SaveItemChanges.
''' </summary>
Public Class NewItem

  ''' <summary>
  ''' The item being edited; for a new entry, the blank item that cCat.AddItem made.
  ''' </summary>
  Public oItem As cItem

  ''' <summary>
  ''' The item's picture, or the one loaded since; Nothing while there is none.
  ''' </summary>
  Private oPicture As Image

  ''' <summary>
  ''' An empty itemID asks for a new entry.
  ''' </summary>
  Sub New(ByVal oCat As cCat, ByVal itemID As String)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    If itemID = "" Then
      oItem = oCat.AddItem()
    Else
      oItem = oCat.GetItem(itemID)
    End If

    Text = oCat.CatName
    Field1Label.Text = oCat.Field1Name
    Field2Label.Text = oCat.Field2Name
    Field3Label.Text = oCat.Field3Name
    Field4Label.Text = oCat.Field4Name
    Field5Label.Text = oCat.Field5Name
    Field6Label.Text = oCat.Field6Name
    Field7Label.Text = oCat.Field7Name

    Field1TextBox.Text = oItem.Field1Value
    Field2TextBox.Text = oItem.Field2Value
    Field3TextBox.Text = oItem.Field3Value
    Field4TextBox.Text = oItem.Field4Value
    Field5TextBox.Text = oItem.Field5Value
    Field6TextBox.Text = oItem.Field6Value
    Field7TextBox.Text = oItem.Field7Value
    NotesTextBox.Text = oItem.NoteValue

    ' Without a picture the box shows the DragAndDrop placeholder, which is not copied into oItem.
    oPicture = oItem.ImageValue
    If oPicture Is Nothing Then
      ItemPictureBox.Image = My.Resources.DragAndDrop
    Else
      ItemPictureBox.Image = oPicture
    End If
    ItemPictureBox.Visible = oCat.UseImage
    LoadPictureButton.Visible = oCat.UseImage

  End Sub

  Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

    oItem.Field1Value = Field1TextBox.Text
    oItem.Field2Value = Field2TextBox.Text
    oItem.Field3Value = Field3TextBox.Text
    oItem.Field4Value = Field4TextBox.Text
    oItem.Field5Value = Field5TextBox.Text
    oItem.Field6Value = Field6TextBox.Text
    oItem.Field7Value = Field7TextBox.Text
    oItem.NoteValue = NotesTextBox.Text
    oItem.ImageValue = oPicture
    Me.DialogResult = System.Windows.Forms.DialogResult.OK

  End Sub

  Private Sub LoadPictureButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadPictureButton.Click

    If OpenPictureDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
      oPicture = Image.FromFile(OpenPictureDialog.FileName)
      ItemPictureBox.Image = oPicture
    End If

  End Sub

End Class
