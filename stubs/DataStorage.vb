' Replacement for the maker's data module (DataStorageModule), which can't be had. The vault file
' is a System.Data.DataSet written as XML with its schema; every column holds text, and a Byte()
' value (a picture) is kept as Base64. It holds only the members that the program calls.
Imports System.Data

Namespace Global.DataStorageModule

    Public Class cldata

        Private oSet As DataSet
        Private sFile As String

        Public Function Open(ByVal path As String, ByVal file As String) As Boolean
            Try
                sFile = IO.Path.Combine(path, file)
                oSet = New DataSet
                oSet.ReadXml(sFile, XmlReadMode.ReadSchema)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Function GetDataSet(ByVal tableName As String) As clDataSet
            Return New clDataSet(oSet.Tables(tableName))
        End Function

        Public Function Save() As Boolean
            Try
                oSet.WriteXml(sFile, XmlWriteMode.WriteSchema)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class

    ''' <summary>
    ''' One table of the vault file with a cursor on its current row.
    ''' </summary>
    Public Class clDataSet

        Private ReadOnly oTable As DataTable
        Private iRow As Integer = 0

        Public Sub New(ByVal table As DataTable)
            oTable = table
        End Sub

        ''' <summary>
        ''' A missing value reads as the empty string; when value is a Byte(), it gets the bytes
        ''' that the field holds.
        ''' </summary>
        Public Function getField(ByVal name As String, Optional ByRef value As Object = Nothing) As Object
            Dim field As Object = oTable.Rows(iRow)(name)
            If IsDBNull(field) Then field = ""
            If TypeOf value Is Byte() Then field = Convert.FromBase64String(field)
            value = field
            Return field
        End Function

        Public Function setField(ByVal name As String, ByVal value As Object) As Boolean
            If TypeOf value Is Byte() Then value = Convert.ToBase64String(value)
            oTable.Rows(iRow)(name) = value
            Return True
        End Function

        Public Function NextRow() As Boolean
            If iRow + 1 >= oTable.Rows.Count Then Return False
            iRow += 1
            Return True
        End Function

        Public Function AddRow() As Boolean
            oTable.Rows.Add(oTable.NewRow())
            iRow = oTable.Rows.Count - 1
            Return True
        End Function

        Public Function DeleteRow() As Boolean
            oTable.Rows.RemoveAt(iRow)
            Return True
        End Function

    End Class

End Namespace
