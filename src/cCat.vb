' Holds one category's field labels and its items, loading those items from the "Item" data set of
' the registration data file and writing changes back to it. The constructor reads every row whose
' CatID matches the category ID without its "CAT" prefix, passing each text column through
' decriptThis, and keys each cItem as "ITEM" plus its stored ID. New blank items get negative keys
' until SaveItemChanges assigns them a stored ID, and edited items are written back by matching
' their ID. A 1-based cursor lets callers step through the collection with FirstItem, NextItem,
' PreviousItem and LastItem.
Option Explicit On

Imports DataStorageModule

Public Class cCat
    ''' <summary>
    ''' Supplies the data file path and name, the encriptThis and decriptThis calls, the product
    ''' name for message boxes and the error handler that the methods here report failures to.
    ''' </summary>
    Private oReg As Product_Registration.clReg

    Private sCatID As String = ""
    Private sCatName As String = ""

    Private sField1Name As String = ""
    Private sField2Name As String = ""
    Private sField3Name As String = ""
    Private sField4Name As String = ""
    Private sField5Name As String = ""
    Private sField6Name As String = ""
    Private sField7Name As String = ""

    ''' <summary>
    ''' Loading and saving read or write item pictures only when this equals 1; on save, any other
    ''' value stores an empty string in the Image column.
    ''' </summary>
    Private iImage As Long = 0
    Private iTreeIcon As Short = 0

    ''' <summary>
    ''' Keyed by "ITEM" plus the item ID, for example "ITEM12"; GetItem and DeleteItem look items up
    ''' by that key, while the navigation methods read them by position.
    ''' </summary>
    Private colItems As New Collection
    ''' <summary>
    ''' 1-based position of the navigation cursor in colItems; it is 0 until the first navigation
    ''' call, so NextItem starts at the first item.
    ''' </summary>
    Private iCurrentItemIndex As Long = 0
    ''' <summary>
    ''' Counts down from 0 so each blank item gets a distinct negative ID (-1, -2, ...), which cItem
    ''' treats as not yet stored.
    ''' </summary>
    Private lNewID As Long = 0

    Public Sub New(ByRef utilities As Product_Registration.clReg, _
                    ByVal catID As String, _
                    ByVal catName As String, _
                    ByVal field1Name As String, _
                    ByVal field2Name As String, _
                    ByVal field3Name As String, _
                    ByVal field4Name As String, _
                    ByVal field5Name As String, _
                    ByVal field6Name As String, _
                    ByVal field7Name As String, _
                    ByVal useImage As Long, _
                    ByVal treeIcon As Short)
        Try
            oReg = utilities
            sCatID = catID
            sCatName = catName
            sField1Name = field1Name
            sField2Name = field2Name
            sField3Name = field3Name
            sField4Name = field4Name
            sField5Name = field5Name
            sField6Name = field6Name
            sField7Name = field7Name
            iImage = useImage
            iTreeIcon = treeIcon

            ' If the data file cannot be opened, the category simply starts with no items.
            Dim dataStorage As New cldata
            If dataStorage.Open(oReg.DataFilePath, oReg.DataFile) = True Then
                Dim DsItem As clDataSet
                DsItem = dataStorage.GetDataSet("Item")

                'Populate Collection with Items for this category    
                colItems.Clear()
                ' The body runs before NextRow is called, so the row the data set is positioned on
                ' when it is returned is checked first.
                Do
                    ' Stored CatID values lack the prefix, so category "CAT4" matches the rows
                    ' whose CatID is 4.
                    If sCatID.Replace("CAT", "") = DsItem.getField("CatID") Then
                        Dim itemImage As Image = Nothing
                        Try
                            If iImage = 1 Then
                                ' The array is handed to the two-argument form of getField, and
                                ' its contents are then decoded as an image; any exception there
                                ' leaves the item without a picture rather than aborting the load.
                                Dim imageData As Byte() = {1}
                                DsItem.getField("Image", imageData)
                                Dim stream As New IO.MemoryStream(imageData)
                                itemImage = System.Drawing.Image.FromStream(stream)
                            End If
                        Catch ex As Exception
                            'nothing to do!
                        End Try

                        ' Every text column, including Notes, is written through encriptThis, so
                        ' each one is passed through decriptThis before the item is built.
                        AddItem(DsItem.getField("ItemID"), _
                                oReg.decriptThis(DsItem.getField("Field1")), _
                                oReg.decriptThis(DsItem.getField("Field2")), _
                                oReg.decriptThis(DsItem.getField("Field3")), _
                                oReg.decriptThis(DsItem.getField("Field4")), _
                                oReg.decriptThis(DsItem.getField("Field5")), _
                                oReg.decriptThis(DsItem.getField("Field6")), _
                                oReg.decriptThis(DsItem.getField("Field7")), _
                                oReg.decriptThis(DsItem.getField("Notes")), _
                                itemImage)
                    End If
                Loop Until Not DsItem.NextRow
            End If

        Catch ex As Exception
            ' Items added before a failure stay in the collection.
            oReg.handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Walks every item and persists only those flagged IsNew or Update, opening and saving the
    ''' data file once for each such item. It returns True unless an exception occurs; a failed Save
    ''' only shows a message box and does not change the result.
    ''' </summary>
    Public Function SaveItemChanges() As Boolean
        Try
            For Each itm As cItem In colItems
                If itm.IsNew Then
                    '-----------------------------------------------------------------------
                    'This is a new item ... save it
                    '-----------------------------------------------------------------------
                    Dim newID As Long = 1
                    Dim itemImage As Image = itm.ImageValue
                    Dim stream As New IO.MemoryStream
                    ' An item without a picture leaves the stream empty.
                    If itemImage IsNot Nothing Then itemImage.Save(stream, Imaging.ImageFormat.Jpeg)

                    Dim dataStorage As New cldata
                    If dataStorage.Open(oReg.DataFilePath, oReg.DataFile) = True Then
                        Dim DsItem As clDataSet
                        DsItem = dataStorage.GetDataSet("Item")

                        Dim lCurrentID As Long
                        'Get ID for new Item
                        Do
                            lCurrentID = DsItem.getField("ItemID")
                            If lCurrentID > newID Then
                                newID = lCurrentID
                            End If
                        Loop Until Not DsItem.NextRow()
                        newID = newID + 1

                        If DsItem.AddRow() = True Then
                            DsItem.setField("ItemID", newID)
                            DsItem.setField("CatID", sCatID.Replace("CAT", ""))
                            DsItem.setField("Field1", oReg.encriptThis(itm.Field1Value))
                            DsItem.setField("Field2", oReg.encriptThis(itm.Field2Value))
                            DsItem.setField("Field3", oReg.encriptThis(itm.Field3Value))
                            DsItem.setField("Field4", oReg.encriptThis(itm.Field4Value))
                            DsItem.setField("Field5", oReg.encriptThis(itm.Field5Value))
                            DsItem.setField("Field6", oReg.encriptThis(itm.Field6Value))
                            DsItem.setField("Field7", oReg.encriptThis(itm.Field7Value))
                            DsItem.setField("Notes", oReg.encriptThis(itm.NoteValue))
                            If iImage = 1 Then
                                DsItem.setField("Image", stream.GetBuffer())
                            Else
                                DsItem.setField("Image", String.Empty)
                            End If
                        End If

                        If dataStorage.Save() = False Then
                            MsgBox("Unable to Save Changes ...", MsgBoxStyle.Critical, oReg.ProductName)
                        End If

                    End If

                    'Clear Flag ... is no longer a new item
                    itm.IsNew = False
                    ' The key is replaced so the collection matches the stored row: an item keyed
                    ' "ITEM-1" that received ID 8 is re-added as "ITEM8". Re-adding appends it to
                    ' the end of the collection, which shifts the positions the navigation cursor
                    ' uses.
                    colItems.Remove(itm.ItemID)
                    itm.ItemID = "ITEM" & newID
                    colItems.Add(itm, "ITEM" & newID)

                ElseIf itm.Update Then
                    '-----------------------------------------------------------------------
                    'This is an update ... save it
                    '-----------------------------------------------------------------------
                    Dim itemImage As Image = itm.ImageValue
                    Dim stream As New IO.MemoryStream
                    If itemImage IsNot Nothing Then itemImage.Save(stream, Imaging.ImageFormat.Jpeg)

                    Dim dataStorage As New cldata
                    If dataStorage.Open(oReg.DataFilePath, oReg.DataFile) = True Then
                        Dim DsItem As clDataSet
                        DsItem = dataStorage.GetDataSet("Item")

                        'Find Row to Update and DoIt
                        Do
                            ' Rows are matched on the numeric part of the key, so "ITEM8" updates
                            ' the row whose ItemID is 8; if no row matches, nothing is written,
                            ' yet the Update flag is still cleared below.
                            If DsItem.getField("ItemID") = itm.ItemID.Replace("ITEM", "") Then
                                DsItem.setField("Field1", oReg.encriptThis(itm.Field1Value))
                                DsItem.setField("Field2", oReg.encriptThis(itm.Field2Value))
                                DsItem.setField("Field3", oReg.encriptThis(itm.Field3Value))
                                DsItem.setField("Field4", oReg.encriptThis(itm.Field4Value))
                                DsItem.setField("Field5", oReg.encriptThis(itm.Field5Value))
                                DsItem.setField("Field6", oReg.encriptThis(itm.Field6Value))
                                DsItem.setField("Field7", oReg.encriptThis(itm.Field7Value))
                                DsItem.setField("Notes", oReg.encriptThis(itm.NoteValue))
                                If iImage = 1 Then
                                    DsItem.setField("Image", stream.GetBuffer())
                                Else
                                    DsItem.setField("Image", String.Empty)
                                End If
                                If dataStorage.Save() = False Then
                                    MsgBox("Unable to Save Changes ...", MsgBoxStyle.Critical, oReg.ProductName)
                                End If
                                ' Stops after the first match, so only one row is written and
                                ' saved for each item.
                                Exit Do
                            End If
                        Loop Until Not DsItem.NextRow

                    End If

                    'Clear Flag
                    itm.Update = False
                End If
            Next
            Return True
        Catch ex As Exception
            oReg.handleError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Wraps a stored row as a cItem keyed "ITEM" plus its ID; a positive ID yields an item that is
    ''' neither new nor marked for update. A duplicate key makes Collection.Add raise, which goes to
    ''' the error handler and leaves the existing item in place.
    ''' </summary>
    Public Sub AddItem(ByVal itemID As Long, _
                        ByVal field1 As String, _
                        ByVal field2 As String, _
                        ByVal field3 As String, _
                        ByVal field4 As String, _
                        ByVal field5 As String, _
                        ByVal field6 As String, _
                        ByVal field7 As String, _
                        ByVal note As String, _
                        ByVal itemImage As Image)

        Try
            Dim oItm As New cItem("ITEM" & itemID, field1, field2, field3, field4, field5, field6, field7, note, itemImage)
            colItems.Add(oItm, "ITEM" & itemID)

        Catch ex As Exception
            oReg.handleError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Creates a blank, unsaved item with the next negative ID, for example "ITEM-1" and then
    ''' "ITEM-2", adds it to the collection and returns it so the caller can fill in its values
    ''' before SaveItemChanges stores it.
    ''' </summary>
    Public Function AddItem() As cItem
        'This is an empty new Item
        Try
            lNewID = lNewID - 1
            Dim oItm As New cItem("ITEM" & lNewID, "", "", "", "", "", "", "", "", Nothing)
            colItems.Add(oItm, "ITEM" & lNewID)
            Return oItm

        Catch ex As Exception
            oReg.handleError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Deletes the stored row whose ItemID equals the key without "ITEM", saves the file, and then
    ''' drops the item from the collection. The collection removal runs even when the file does not
    ''' open or no row matches; a key that is not in the collection raises there, so the method
    ''' returns False after any stored row is already gone.
    ''' </summary>
    Public Function DeleteItem(ByVal itemID As String) As Boolean
        Try
            Dim dataStorage As New cldata
            If dataStorage.Open(oReg.DataFilePath, oReg.DataFile) = True Then
                Dim DsItem As clDataSet
                DsItem = dataStorage.GetDataSet("Item")

                Do
                    If DsItem.getField("ItemID") = itemID.Replace("ITEM", "") Then
                        ' If the data set refuses the delete, nothing is saved.
                        If DsItem.DeleteRow() = False Then
                            Exit Do
                        End If
                        If dataStorage.Save() = False Then
                            MsgBox("Unable to Save Changes ...", MsgBoxStyle.Critical, oReg.ProductName)
                        End If
                        Exit Do
                    End If
                Loop Until Not DsItem.NextRow
            End If

            colItems.Remove(itemID)
            Return True
        Catch ex As Exception
            oReg.handleError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks the item up by a key such as "ITEM8"; an unknown key raises, is reported through the
    ''' error handler, and yields Nothing.
    ''' </summary>
    Public Function GetItem(ByVal itemID As String) As cItem
        Try
            Return DirectCast(colItems(itemID), cItem)
        Catch ex As Exception
            oReg.handleError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Advances the cursor; past the last item it steps back, so the cursor stays on the last item
    ''' and Nothing is returned. With three items and the cursor at 3, the index goes to 4, fails
    ''' the check, and returns to 3.
    ''' </summary>
    Public Function NextItem() As cItem
        Try
            iCurrentItemIndex = iCurrentItemIndex + 1
            If iCurrentItemIndex <= colItems.Count Then
                Return DirectCast(colItems.Item(iCurrentItemIndex), cItem)
            Else
                iCurrentItemIndex = iCurrentItemIndex - 1
                Return Nothing
            End If
        Catch ex As Exception
            iCurrentItemIndex = iCurrentItemIndex - 1
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Moves the cursor back but never below 1: at position 1 it stays at 1 and returns the first
    ''' item again, or returns Nothing when the collection is empty.
    ''' </summary>
    Public Function PreviousItem() As cItem
        Try
            iCurrentItemIndex = iCurrentItemIndex - 1
            If iCurrentItemIndex < 1 Then
                iCurrentItemIndex = 1
                If colItems.Count > 0 Then
                    Return DirectCast(colItems.Item(iCurrentItemIndex), cItem)
                Else
                    Return Nothing
                End If
            Else
                Return DirectCast(colItems.Item(iCurrentItemIndex), cItem)
            End If
        Catch ex As Exception
            iCurrentItemIndex = iCurrentItemIndex + 1
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Moves the cursor to the last item only when it is before it. A cursor beyond the end, as
    ''' after deletions, or an empty collection makes Item raise, and Nothing is returned without
    ''' reporting the error.
    ''' </summary>
    Public Function LastItem() As cItem
        Try
            If iCurrentItemIndex < colItems.Count Then
                iCurrentItemIndex = colItems.Count
            End If
            Return DirectCast(colItems.Item(iCurrentItemIndex), cItem)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Resets the cursor to 1 even when the collection is empty, in which case Nothing is returned.
    ''' </summary>
    Public Function FirstItem() As cItem
        Try
            iCurrentItemIndex = 1
            If colItems.Count > 0 Then
                Return DirectCast(colItems.Item(iCurrentItemIndex), cItem)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public ReadOnly Property TreeIcon() As Short
        Get
            Return iTreeIcon
        End Get
    End Property


    Public ReadOnly Property CatID() As String
        Get
            Return sCatID
        End Get
    End Property

    Public ReadOnly Property CatName() As String
        Get
            Return sCatName
        End Get
    End Property

    ''' <summary>
    ''' True for any nonzero setting, whereas loading and saving handle pictures only when the
    ''' setting is exactly 1.
    ''' </summary>
    Public ReadOnly Property UseImage() As Boolean
        Get
            Return (iImage <> 0)
        End Get
    End Property

    Public ReadOnly Property Field1Name() As String
        Get
            Return sField1Name
        End Get
    End Property

    Public ReadOnly Property Field2Name() As String
        Get
            Return sField2Name
        End Get
    End Property

    Public ReadOnly Property Field3Name() As String
        Get
            Return sField3Name
        End Get
    End Property

    Public ReadOnly Property Field4Name() As String
        Get
            Return sField4Name
        End Get
    End Property

    Public ReadOnly Property Field5Name() As String
        Get
            Return sField5Name
        End Get
    End Property

    Public ReadOnly Property Field6Name() As String
        Get
            Return sField6Name
        End Get
    End Property

    Public ReadOnly Property Field7Name() As String
        Get
            Return sField7Name
        End Get
    End Property

End Class
