' Implements the main window of a category-based secrets store, backed by a data file and a
' registration object. On load, the form checks registration or trial status, reads every category
' row into a collection, then selects the root tree node. That selection fires AfterSelect, which
' builds the category nodes and fills the list view through showListItems. List rows carry string
' tags: a category's CatID, or "<ItemID>^<CatID>" for an item. The new, open and delete handlers
' parse those tags to find the owning cCat, edit through it, and then redraw the list.
' setMenusContext enables commands to match the tree level and the list selection.
Imports Product_Registration
Imports DataStorageModule
Public Class Main
    ''' <summary>
    ''' Registration and utility object passed in by the caller. It supplies data file paths,
    ''' decryption, error handling and the helper forms.
    ''' </summary>
    Private oReg As clReg
    ''' <summary>
    ''' Text built in Main_Load and shown later by the About box.
    ''' </summary>
    Private sRegStatus As String = ""
    ''' <summary>
    ''' Filled once by loadCatCollection with cCat objects, keyed by the raw CatID from the data
    ''' row. Each object's own CatID has "CAT" prefixed, so row 3 gives key "3" and CatID "CAT3".
    ''' </summary>
    Private colCats As New Collection
    Public Sub New(ByVal util As clReg)
        oReg = util
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        Me.ToolStrip.Visible = Me.ToolBarToolStripMenuItem.Checked
    End Sub
    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        Me.StatusStrip.Visible = Me.StatusBarToolStripMenuItem.Checked
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        CurrentStatusLabel.Text = "Show About ..."
        Dim about As New AboutBox
        about.LabelRegStatus.Text = sRegStatus
        about.ShowDialog(Me)
        CurrentStatusLabel.Text = "Ready ..."
    End Sub
    ''' <summary>
    ''' Two controls share this handler; both open the same Options dialog with the shared
    ''' registration object.
    ''' </summary>
    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click, OptionsToolStripButton.Click
        CurrentStatusLabel.Text = "Show Password Reset ..."
        Dim options As New Options(oReg)
        options.ShowDialog(Me)
        CurrentStatusLabel.Text = "Ready ..."
    End Sub
    ''' <summary>
    ''' Only enabled when a category node (level 1) is selected, so the loop finds the cCat whose
    ''' CatID matches that node's Tag.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click, NewToolStripButton.Click, NewToolStripMenuItem1.Click
        CurrentStatusLabel.Text = "Show Add New Item ..."
        Dim oCat As cCat = Nothing
        For Each oCat In colCats
            If tvSecrets.SelectedNode.Tag = oCat.CatID Then
                Exit For
            End If
        Next
        ' An empty item ID asks NewItem to add a new item rather than edit an existing one.
        Dim newItem As New NewItem(oCat, "")
        If newItem.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Changes are written only after the dialog returns OK; the list is then rebuilt from
            ' the category.
            If oCat.SaveItemChanges Then
                If showListItems(tvSecrets.SelectedNode) Then
                Else
                    MsgBox("Unable to Retrieve Data ...", MsgBoxStyle.Critical, Me.Text)
                End If
            Else
                MsgBox("Unable to Save Changes ...", MsgBoxStyle.Critical, Me.Text)
            End If
        Else
            ' On cancel, the item the dialog holds is removed from the category again.
            oCat.DeleteItem(newItem.oItem.ItemID)
        End If
        CurrentStatusLabel.Text = "Ready ..."
    End Sub
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click, OpenToolStripMenuItem1.Click
        editSecret()
    End Sub
    ''' <summary>
    ''' Handles the menu item, the toolbar button and the context menu item alike.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click, DeleteToolStripButton.Click, DeleteToolStripMenuItem1.Click
        CurrentStatusLabel.Text = "Delete Item(s) ..."
        Dim lvItem As ListViewItem = Nothing
        Dim Delete As Boolean = False, DeleteAll As Boolean = False, Multiple As Boolean = False
        Dim oCat As cCat = Nothing
        ' With fewer than two rows selected, Multiple starts True, so the "Delete All" question is
        ' never asked.
        If lvSecrets.SelectedItems.Count < 2 Then
            Multiple = True
        End If
        For Each lvItem In lvSecrets.SelectedItems
            If Not DeleteAll Then
                If MsgBox("Are you sure you want to Delete """ & lvItem.Text & """?", MsgBoxStyle.YesNo, "Delete Item") = MsgBoxResult.Yes Then
                    Delete = True
                    ' Asked once, after the first confirmed row. If answered Yes, later rows skip
                    ' their prompt, and Delete stays True from that first answer.
                    If Not Multiple Then
                        Multiple = True
                        If MsgBox("Do you want to Delete All Items?", MsgBoxStyle.YesNo, "Delete Item") = MsgBoxResult.Yes Then
                            DeleteAll = True
                        End If
                    End If
                Else
                    Delete = False
                End If
            End If
            If Delete Then
                Dim sData As String = lvItem.Tag
                ' Only item tags are deleted; a category row's tag has no "ITEM" part and is
                ' skipped.
                If sData.Contains("ITEM") Then
                    ' Splitting "<ItemID>^<CatID>" gives the item ID at index 0 and the category
                    ' ID at index 1.
                    Dim pData() As String = Split(sData, "^")
                    oCat = Nothing
                    For Each oCat In colCats
                        If oCat.CatID = pData(1) Then
                            If oCat.DeleteItem(pData(0)) Then
                                If showListItems(tvSecrets.SelectedNode) Then
                                Else
                                    MsgBox("Unable to Retrieve Data ...", MsgBoxStyle.Critical, Me.Text)
                                End If
                            Else
                                MsgBox("Unable to Delete Data ...", MsgBoxStyle.Critical, Me.Text)
                            End If
                            Exit For
                        End If
                    Next
                End If
            End If
        Next
        CurrentStatusLabel.Text = "Ready ..."
    End Sub
    Private Sub UpdatesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdatesToolStripMenuItem.Click
        CurrentStatusLabel.Text = "Show Application Updates ..."
        ' An OK result from the update form closes the window and ends the process outright with
        ' End.
        If oReg.showUpdateForm = Windows.Forms.DialogResult.OK Then
            Me.Close()
            End
        End If
        CurrentStatusLabel.Text = "Ready ..."
    End Sub
    Private Sub OnLineHelpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OnLineHelpToolStripMenuItem.Click, HelpToolStripButton.Click
        CurrentStatusLabel.Text = "Show Help ..."
        oReg.showSupportForm()
        CurrentStatusLabel.Text = "Ready ..."
    End Sub
    Private Sub RegisterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RegisterToolStripMenuItem.Click
        CurrentStatusLabel.Text = "Show Registration ..."
        oReg.showRegistrationForm()
        ' After registration, a major failure ends the process at once, without closing the form
        ' first.
        If oReg.MajorFailure Then
            End
        End If
        If oReg.IsRegistered Then
            RegisterToolStripMenuItem.Visible = False
        End If
        CurrentStatusLabel.Text = "Ready ..."
    End Sub
    Private Sub Main_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    ''' <summary>
    ''' The window closes unless the product is registered or still in a valid trial. It also closes
    ''' if the categories cannot be loaded.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = ProductName

        If oReg.IsRegistered Or oReg.IsValidTrial Then
            If oReg.IsRegistered Then
                RegisterToolStripMenuItem.Visible = False
                sRegStatus = "Registered to " & oReg.RegName
            Else
                sRegStatus = "Trial Days Left: " & oReg.TrialDaysLeft
            End If
            If loadCatCollection() Then
                ' Adds the root node with key "0" and image index 0. Selecting it raises
                ' tvSecrets_AfterSelect, which builds the category children and lists them.
                tvSecrets.Nodes.Add("0", "Secrets", 0, 0)
                tvSecrets.SelectedNode = tvSecrets.TopNode
            Else
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub
    Private Function loadCatCollection() As Boolean
        Try
            CurrentStatusLabel.Text = "Loading Categories ..."
            Dim oData As New cldata
            If oData.Open(oReg.DataFilePath, oReg.DataFile) Then
                Dim Ds As clDataSet
                Ds = oData.GetDataSet("Category")
                Dim oCat As cCat
                ' Do...Loop While handles the current row before calling NextRow, so the first row
                ' is read without an earlier move.
                Do
                    ' The category name and the seven field names are decrypted through oReg.
                    ' Image and TreeIcon are passed as stored, and the ID gets a "CAT" prefix.
                    oCat = New cCat(oReg, "CAT" & Ds.getField("CatID"), oReg.decriptThis(Ds.getField("CatName")), oReg.decriptThis(Ds.getField("Field1Name")), oReg.decriptThis(Ds.getField("Field2Name")), oReg.decriptThis(Ds.getField("Field3Name")), oReg.decriptThis(Ds.getField("Field4Name")), oReg.decriptThis(Ds.getField("Field5Name")), oReg.decriptThis(Ds.getField("Field6Name")), oReg.decriptThis(Ds.getField("Field7Name")), Ds.getField("Image"), Ds.getField("TreeIcon"))
                    ' Collection.Add throws on a repeated key, so a duplicate CatID ends up in the
                    ' Catch and returns False.
                    colCats.Add(oCat, Ds.getField("CatID"))
                Loop While Ds.NextRow
                CurrentStatusLabel.Text = "Ready ..."
                Return True
            Else
                CurrentStatusLabel.Text = "Ready ..."
                Return False
            End If
        Catch ex As Exception
            oReg.handleError(ex)
            CurrentStatusLabel.Text = "Ready ..."
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds the children of the given node from colCats. Each child uses CatID as both its key
    ''' and its Tag, so editSecret can find it later with Nodes.Find.
    ''' </summary>
    Private Function showCategories(ByRef selectedNode As TreeNode) As Boolean
        Try
            CurrentStatusLabel.Text = "Displaying Categories ..."
            selectedNode.Nodes.Clear()
            Dim oCat As cCat
            Dim oNode As TreeNode
            For Each oCat In colCats
                oNode = selectedNode.Nodes.Add(oCat.CatID, oCat.CatName, oCat.TreeIcon, oCat.TreeIcon)
                oNode.Tag = oCat.CatID
            Next
            CurrentStatusLabel.Text = "Ready ..."
            Return True
        Catch ex As Exception
            oReg.handleError(ex)
            CurrentStatusLabel.Text = "Ready ..."
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fills lvSecrets for the given node. At the root (level 0) it lists the categories, tagged
    ''' with CatID. At a category (level 1) it lists that category's items, walking
    ''' FirstItem/NextItem until Nothing, tagged "&lt;ItemID&gt;^&lt;CatID&gt;".
    ''' </summary>
    Private Function showListItems(ByRef selectedNode As TreeNode) As Boolean
        Try
            CurrentStatusLabel.Text = "Displaying Items ..."
            lvSecrets.Clear()
            Dim lvItem As New ListViewItem
            If selectedNode.Level = 0 Then
                Dim oCat As cCat = Nothing
                For Each oCat In colCats
                    lvItem = lvSecrets.Items.Add(oCat.CatName, oCat.TreeIcon)
                    lvItem.Tag = oCat.CatID
                Next
            ElseIf selectedNode.Level = 1 Then
                Dim oCat As cCat = Nothing
                For Each oCat In colCats
                    If oCat.CatID = selectedNode.Tag Then
                        Exit For
                    End If
                Next
                If Not oCat Is Nothing Then
                    Dim oItem As cItem
                    oItem = oCat.FirstItem
                    Do Until oItem Is Nothing
                        lvItem = lvSecrets.Items.Add(oItem.Field1Value, oCat.TreeIcon)
                        ' The item tag format is what editSecret and the delete handler later
                        ' split on "^".
                        lvItem.Tag = oItem.ItemID & "^" & oCat.CatID
                        oItem = oCat.NextItem
                    Loop
                    ' Marks the last row added as selected, so the Open and Delete commands can
                    ' become enabled.
                    lvItem.Selected = True
                End If
            End If
            ' Uses the tree's current selection, not the parameter, to set the menus.
            setMenusContext(tvSecrets.SelectedNode)
            CurrentStatusLabel.Text = "Ready ..."
            Return True
        Catch ex As Exception
            oReg.handleError(ex)
            CurrentStatusLabel.Text = "Ready ..."
            Return False
        End Try
    End Function
    Private Sub lvSecrets_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSecrets.DoubleClick
        editSecret()
    End Sub
    Private Sub tvSecrets_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvSecrets.AfterSelect
        Try
            CurrentStatusLabel.Text = "Loading ..."
            ' Only levels 0 and 1 exist in the tree; the root also rebuilds its category nodes
            ' before listing them.
            If tvSecrets.SelectedNode.Level = 0 Then
                If showCategories(tvSecrets.SelectedNode) Then
                    If showListItems(tvSecrets.SelectedNode) Then
                    Else
                        MsgBox("Unable to Retrieve Data ...", MsgBoxStyle.Critical, Me.Text)
                    End If
                Else
                    MsgBox("Unable to Retrieve Data ...", MsgBoxStyle.Critical, Me.Text)
                End If
            ElseIf tvSecrets.SelectedNode.Level = 1 Then
                If showListItems(tvSecrets.SelectedNode) Then
                Else
                    MsgBox("Unable to Retrieve Data ...", MsgBoxStyle.Critical, Me.Text)
                End If
            End If
            CurrentStatusLabel.Text = "Ready ..."
        Catch ex As Exception
            oReg.handleError(ex)
            CurrentStatusLabel.Text = "Ready ..."
        End Try
    End Sub
    ''' <summary>
    ''' Works on the first selected list row. Item tags open the edit dialog; category tags move the
    ''' tree selection to that category.
    ''' </summary>
    Private Sub editSecret()
        CurrentStatusLabel.Text = "Edit Mode ..."
        Dim sData As String = lvSecrets.SelectedItems(0).Tag
        ' This check must come before the "CAT" check, because item tags also hold the category
        ' ID, which contains "CAT".
        If sData.Contains("ITEM") Then
            Dim pData() As String = Split(sData, "^")
            Dim oCat As cCat = Nothing
            For Each oCat In colCats
                If oCat.CatID = pData(1) Then
                    Exit For
                End If
            Next
            ' Passing the existing item ID makes NewItem edit that item instead of adding one.
            Dim newItem As New NewItem(oCat, pData(0))
            If newItem.ShowDialog = Windows.Forms.DialogResult.OK Then
                If oCat.SaveItemChanges Then
                    If showListItems(tvSecrets.SelectedNode) Then
                    Else
                        MsgBox("Unable to Retrieve Data ...", MsgBoxStyle.Critical, Me.Text)
                    End If
                Else
                    MsgBox("Unable to Save Changes ...", MsgBoxStyle.Critical, Me.Text)
                End If
            End If
        ElseIf sData.Contains("CAT") Then
            ' Searches every level by node key, which showCategories set to the CatID. Selecting
            ' the node fires AfterSelect, which lists the category's items.
            Dim oNodes() As TreeNode = tvSecrets.Nodes.Find(sData, True)
            tvSecrets.SelectedNode = oNodes(0)
            tvSecrets.Focus()
        End If
        CurrentStatusLabel.Text = "Ready ..."
    End Sub
    ''' <summary>
    ''' At the root, New, Open and Delete are all disabled. At a category, New is always enabled,
    ''' while Open and Delete need at least one selected list row. Other tree levels leave the menus
    ''' as they are.
    ''' </summary>
    Private Sub setMenusContext(ByRef selectedNode As TreeNode)
        If selectedNode.Level = 0 Then
            NewToolStripMenuItem.Enabled = False
            NewToolStripMenuItem1.Visible = False
            NewToolStripButton.Enabled = False
            DeleteToolStripMenuItem.Enabled = False
            DeleteToolStripMenuItem1.Visible = False
            DeleteToolStripButton.Enabled = False
            OpenToolStripButton.Enabled = False
            OpenToolStripMenuItem.Enabled = False
            OpenToolStripMenuItem1.Visible = False
        ElseIf selectedNode.Level = 1 Then
            NewToolStripMenuItem.Enabled = True
            NewToolStripMenuItem1.Visible = True
            NewToolStripButton.Enabled = True
            If lvSecrets.Items.Count > 0 And lvSecrets.SelectedItems.Count > 0 Then
                DeleteToolStripMenuItem.Enabled = True
                DeleteToolStripMenuItem1.Visible = True
                DeleteToolStripButton.Enabled = True
                OpenToolStripButton.Enabled = True
                OpenToolStripMenuItem.Enabled = True
                OpenToolStripMenuItem1.Visible = True
            Else
                DeleteToolStripMenuItem.Enabled = False
                DeleteToolStripMenuItem1.Visible = False
                DeleteToolStripButton.Enabled = False
                OpenToolStripButton.Enabled = False
                OpenToolStripMenuItem1.Visible = False
                OpenToolStripMenuItem.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keeps Open and Delete in step as rows are selected or cleared.
    ''' </summary>
    Private Sub lvSecrets_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lvSecrets.ItemSelectionChanged
        setMenusContext(tvSecrets.SelectedNode)
    End Sub

    Private Sub TipOfTheDayToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipOfTheDayToolStripMenuItem.Click
        ' Shows the tip of the day, passing True to ShowTipOfDay.
        oReg.ShowTipOfDay(True)
    End Sub
End Class
