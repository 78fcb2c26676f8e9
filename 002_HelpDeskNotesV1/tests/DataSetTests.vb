''' <summary>
''' Checks the notes DataSet on its own. A note added through a category's child view takes that
''' category's key, and deleting a category removes its notes and their pictures. IDs also keep
''' counting past those read back from hpdb.xml.
''' </summary>
Public Class DataSetTests

    <Fact>
    Public Sub Rows_FollowTheirParentsKeyAndDeletesCascade()
        Dim ds As New ds_HelpDeskNotes
        Dim category = ds.Tables("dt_Categorys").Rows.Add(Nothing, "Printers")
        ' AddNew on the relation's child view fills CategoryID from the parent row.
        Dim notes = ds.Tables("dt_Categorys").DefaultView(0).CreateChildView("rel_Cat_Note")
        Dim added = notes.AddNew()
        added("NoteName") = "Paper jam"
        added.EndEdit()
        Assert.Equal(category("CategoryID"), added("CategoryID"))

        Dim picture = ds.Tables("dt_Pictures").NewRow()
        picture("NoteID") = added("NoteID")
        ds.Tables("dt_Pictures").Rows.Add(picture)

        category.Delete()
        Assert.Equal(0, ds.Tables("dt_Notes").Select().Length)
        Assert.Equal(0, ds.Tables("dt_Pictures").Select().Length)
    End Sub

    <Fact>
    Public Sub Ids_StayUniqueAfterTheFileIsReadBack()
        Dim file = Path.Combine(NewFolder(), "hpdb.xml")
        Dim ds As New ds_HelpDeskNotes
        For Each name In {"a", "b", "c"}
            ds.Tables("dt_Categorys").Rows.Add(Nothing, name)
        Next
        ds.WriteXml(file)

        Dim read As New ds_HelpDeskNotes
        read.ReadXml(file)
        Dim ids = read.Tables("dt_Categorys").Select().Select(Function(r) CInt(r("CategoryID"))).ToList()
        ' The new row's ID must differ from all three IDs read from the file.
        Dim fresh = read.Tables("dt_Categorys").Rows.Add(Nothing, "d")
        Assert.DoesNotContain(CInt(fresh("CategoryID")), ids)
    End Sub
End Class
