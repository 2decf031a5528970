' Holds one item's ID key, seven field values, note and picture, along with two flags that
' cCat.SaveItemChanges reads to decide what to write. The constructor sets IsNew when the numeric
' part of the key is negative, and every value setter sets Update. cCat clears the flags after
' saving, and it rewrites ItemID once a new item receives its stored ID.
Option Explicit On

Public Class cItem

    Private sItemID As String = "0"

    Private sField1Value As String = ""
    Private sField2Value As String = ""
    Private sField3Value As String = ""
    Private sField4Value As String = ""
    Private sField5Value As String = ""
    Private sField6Value As String = ""
    Private sField7Value As String = ""

    Private sNoteValue As String = ""
    Private oImageValue As Image = Nothing

    ''' <summary>
    ''' Set by any value setter, even when the new value equals the old one; the constructor does
    ''' not set it, so freshly loaded items start unchanged.
    ''' </summary>
    Private bUpdate As Boolean = False
    Private bIsNew As Boolean = False

    Public Sub New(ByVal itemID As String, _
                    ByVal field1 As String, _
                    ByVal field2 As String, _
                    ByVal field3 As String, _
                    ByVal field4 As String, _
                    ByVal field5 As String, _
                    ByVal field6 As String, _
                    ByVal field7 As String, _
                    ByVal note As String, _
                    ByVal itemImage As Image)

        ' The key must be "ITEM" followed by a whole number, or CLng raises; "ITEM-2" gives -2 and
        ' marks the item new, while "ITEM8" does not.
        Dim lID As Long = CLng(itemID.Replace("ITEM", ""))
        If lID < 0 Then bIsNew = True

        sItemID = itemID
        sField1Value = field1
        sField2Value = field2
        sField3Value = field3
        sField4Value = field4
        sField5Value = field5
        sField6Value = field6
        sField7Value = field7
        sNoteValue = note
        oImageValue = itemImage
    End Sub

    ''' <summary>
    ''' Writable so cCat can clear it after a new item is stored.
    ''' </summary>
    Public Property IsNew() As Boolean
        Set(ByVal value As Boolean)
            bIsNew = value
        End Set
        Get
            Return bIsNew
        End Get
    End Property

    Public Property Update() As Boolean
        Set(ByVal value As Boolean)
            bUpdate = value
        End Set
        Get
            Return bUpdate
        End Get
    End Property

    ''' <summary>
    ''' Changing the value here does not re-key the item in the cCat collection; cCat removes and
    ''' re-adds the item itself.
    ''' </summary>
    Public Property ItemID() As String
        Set(ByVal value As String)
            sItemID = value
        End Set
        Get
            Return sItemID
        End Get
    End Property

#Region "Note and Picture Values"
    ''' <summary>
    ''' Like all value setters below, this marks the item for update, so an edited new item carries
    ''' both flags. SaveItemChanges checks IsNew first and clears only IsNew on that pass, so the
    ''' item is written again as an update on the next save.
    ''' </summary>
    Public Property NoteValue() As String
        Set(ByVal value As String)
            sNoteValue = value
            bUpdate = True
        End Set
        Get
            Return sNoteValue
        End Get
    End Property

    Public Property ImageValue() As Image
        Set(ByVal value As Image)
            oImageValue = value
            bUpdate = True
        End Set
        Get
            Return oImageValue
        End Get
    End Property

#End Region


#Region "Field Values (1-7)"
    Public Property Field1Value() As String
        Set(ByVal value As String)
            sField1Value = value
            bUpdate = True
        End Set
        Get
            Return sField1Value
        End Get
    End Property

    Public Property Field2Value() As String
        Set(ByVal value As String)
            sField2Value = value
            bUpdate = True
        End Set
        Get
            Return sField2Value
        End Get
    End Property

    Public Property Field3Value() As String
        Set(ByVal value As String)
            sField3Value = value
            bUpdate = True
        End Set
        Get
            Return sField3Value
        End Get
    End Property

    Public Property Field4Value() As String
        Set(ByVal value As String)
            sField4Value = value
            bUpdate = True
        End Set
        Get
            Return sField4Value
        End Get
    End Property

    Public Property Field5Value() As String
        Set(ByVal value As String)
            sField5Value = value
            bUpdate = True
        End Set
        Get
            Return sField5Value
        End Get
    End Property

    Public Property Field6Value() As String
        Set(ByVal value As String)
            sField6Value = value
            bUpdate = True
        End Set
        Get
            Return sField6Value
        End Get
    End Property

    Public Property Field7Value() As String
        Set(ByVal value As String)
            sField7Value = value
            bUpdate = True
        End Set
        Get
            Return sField7Value
        End Get
    End Property

#End Region

End Class
