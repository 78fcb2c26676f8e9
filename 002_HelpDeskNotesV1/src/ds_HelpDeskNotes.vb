''' <summary>
''' The notes database, kept in hpdb.xml by ReadXml and WriteXml: categories, their notes, and each
''' note's pictures, files and links. IDs are auto-numbered; deleting a row deletes its children.
''' </summary>
Public Class ds_HelpDeskNotes
    Inherits DataSet

    Public Sub New()
        DataSetName = "ds_HelpDeskNotes"
        Dim categorys = AddTable(New DataTable("dt_Categorys"), "CategoryID", Nothing, Nothing, "CategoryName")
        Dim notes = AddTable(New DataTable("dt_Notes"), "NoteID", categorys, "rel_Cat_Note", "NoteName", "NoteText")
        AddTable(New DataTable("dt_Pictures"), "PictureID", notes, "rel_Note_Pic", "PictureName", "PicturePath")
        AddTable(New DataTable("dt_Files"), "FileID", notes, "rel_Note_File", "FileName", "FilePath")
        AddTable(New DataTable("dt_Links"), "LinkID", notes, "rel_Note_Link", "LinkName", "LinkURL")
    End Sub

    ''' <summary>
    ''' Adds a table with an auto-numbered key, its text columns, and the key of its parent row,
    ''' joined to the parent by a relation that cascades deletes.
    ''' </summary>
    Private Function AddTable(table As DataTable, key As String, parent As DataTable, relation As String, ParamArray texts() As String) As DataTable
        table.Columns.Add(key, GetType(Integer)).AutoIncrement = True
        table.PrimaryKey = {table.Columns(key)}
        For Each text As String In texts
            table.Columns.Add(text)
        Next
        Tables.Add(table)
        If parent IsNot Nothing Then
            Dim parentKey As DataColumn = parent.PrimaryKey(0)
            Relations.Add(relation, parentKey, table.Columns.Add(parentKey.ColumnName, GetType(Integer)))
        End If
        Return table
    End Function
End Class
