''' <summary>
''' Index cards, properties and lookups, through RDServer against the stand-in.
''' </summary>
Public Class IndexCardTests
    Inherits WithServer

    <Fact>
    Public Sub CardsMapTheirFieldsAndDocumentsReadAndUpdateTheirValues()
        Dim srv = LoggedIn()
        Dim card = srv.GetIndexcardById(50)
        Assert.Equal(RDIndexCard.ECardLevel.Master, card.CardLevel)
        ' Fields are listed in the card's own order, which the indexes used below depend on.
        Assert.Equal({"Project code", "Department", "Due date"}, card.IndexFields.Select(Function(f) f.Name))
        Dim code = card.IndexFields(0)
        Assert.True(code.FieldIsRequired)
        Assert.Equal(RDIndexField.FieldType.Varchar, code.IndexFieldType)
        Assert.Equal("Projects", code.Lookup.Name)
        ' A list lookup's Options come back as strings in their stored order.
        Assert.Equal({"Sales", "Finance", "Engineering"}, card.IndexFields(1).Lookup.Options.Cast(Of String))
        Assert.True(card.IndexFields(1).FieldIsMultiple)
        Assert.Equal(RDIndexField.FieldType.Datetime, card.IndexFields(2).IndexFieldType)
        Assert.False(card.IndexFields(2).IsEditable)
        ' The date field has no lookup, and its Lookup is Nothing rather than an empty object.
        Assert.Null(card.IndexFields(2).Lookup)
        Assert.Equal(2, srv.GetAllIndexcard().Count)

        Dim plan = srv.GetDocumentById(3)
        ' A Long key reads a property by field id, and a String key reads it by field name. The L
        ' suffix picks the id overload.
        Assert.Equal("P-100", plan.Properties(51L))
        Assert.Equal("Sales", plan.Properties("Department"))
        plan.Properties(52L) = "Finance"
        plan.Properties("Project code") = "P-200"
        ' Changes made through Properties are only stored by UpdateProps, as the fresh fetch below
        ' confirms.
        plan.UpdateProps()
        Dim again = srv.GetDocumentById(3)
        Assert.Equal("Finance", again.Properties(52L))
        Assert.Equal("P-200", again.Properties("Project code"))

        ' a change the server could not take stays readable
        again.Properties(52L) = "Engineering"
        ' Once the server is stopped, UpdateProps throws, but the value set locally is kept on the
        ' object.
        Server.Stop()
        Assert.ThrowsAny(Of Exception)(Sub() again.UpdateProps())
        Assert.Equal("Engineering", again.Properties(52L))
    End Sub

    <Fact>
    Public Sub LookupItemsArePagedFilteredAddedChangedAndDeleted()
        Dim srv = LoggedIn()
        Dim projects = srv.GetLookupByName("Projects")
        Assert.Equal(RDLookup.ELookupType.Table, projects.LookupType)
        ' A table lookup is backed by index card 60, and its items are read by field ids 61 (code)
        ' and 62 (name).
        Assert.Equal(60L, CLng(projects.GetIndexCard().Id))
        ' With five items, GetLookupItems(2, 2) skips two and takes two, giving the third and
        ' fourth: P-300 and Q-400.
        Assert.Equal({"P-300", "Q-400"}, projects.GetLookupItems(2, 2).Select(Function(i) i(61)))
        Dim q = "<Expression><Criteria><Name>Field61</Name><Type>2</Type><Operator>like</Operator><Value>Q%</Value></Criteria></Expression>"
        ' In expressions a lookup field is named "Field" plus its id; here "Q%" matches the two Q
        ' codes.
        Assert.Equal({"Delta", "Epsilon"}, projects.GetLookupItemsWithExpression(q, 0, 10, "", False).Select(Function(i) i(62)))
        ' The filter matches anywhere in the value, so "amm" finds Gamma.
        Assert.Equal({"Gamma"}, projects.GetLookupItemsWithFilter("Field62", "amm").Select(Function(i) i(62)))
        Assert.Equal("Beta", projects.GetLookupItemById(2)(62))
        ' Matching options come back as one string joined by ";".
        Assert.Equal("Q-400;Q-500", srv.GetLookupOptionsWithFilter(2, "Field61", q))
        Assert.False(projects.IsLookupModifiedAfter(#1/2/2026#))

        Dim item = projects.CreateNewItem()
        item.SetValue(61, "R-600")
        item.SetValue(62, "Zeta")
        item.Update()
        ' A new item gets its id from its first Update: 6, after the five existing items. A second
        ' Update changes that same item instead of adding another.
        Assert.Equal(6L, item.Id)
        item.SetValue(62, "Eta")
        item.Update()
        Assert.Equal("Eta", projects.GetLookupItemById(6)(62))
        Assert.True(projects.IsLookupModifiedAfter(#1/2/2026#))
        item.Delete()
        ' Once an item is deleted, looking it up by id gives Nothing, but deleting it a second
        ' time throws.
        Assert.Null(projects.GetLookupItemById(6))
        Assert.Throws(Of Exception)(Sub() item.Delete())

        Dim file = IO.Path.Combine(DataFolder, "colours.txt")
        IO.File.WriteAllText(file, "Red" & vbLf & "Green" & vbLf)
        ' The file holds one option per line, and the trailing line break adds no empty option.
        Assert.Equal("", srv.ImportLookup("Colours", file))
        Assert.Equal({"Red", "Green"}, srv.GetLookupByName("Colours").Options.Cast(Of String))
    End Sub

    <Fact>
    Public Sub AnErrorReplyIsRaisedWithItsText()
        Dim srv = LoggedIn()
        Dim ex = Assert.Throws(Of Exception)(Function() srv.GetLookupById(999))
        ' An error reply from the server is raised as an Exception carrying the server's text.
        Assert.Equal("Lookup not found.", ex.Message)
        Dim anonymous As New RDServer(Server.Url)
        ' A fresh RDServer that has not logged in gets the session-expired error on its first
        ' call.
        Assert.Equal("Session expired, please log in again.", Assert.Throws(Of Exception)(Function() anonymous.GetAllIndexcard()).Message)
    End Sub
End Class
