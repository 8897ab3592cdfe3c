Imports RALVELIN.BaseClass
Imports RALVELIN.Data

''' <summary>The 001 table classes through Databank, joined as subMain joins them, on a new database.</summary>
<Collection("Database")>
Public Class DataPathTests
    ''' <summary>
    ''' Shared, so the database is created and opened once for the class; xUnit builds a new
    ''' instance for each test.
    ''' </summary>
    Private Shared _data As Databank

    Public Sub New(server As SqlServerFixture)
        If _data Is Nothing Then
            Dim pub As New RALVELIN.Public.Poblic(Drawing.Color.White, Drawing.Color.White)
            Dim err As New RALVELIN.Error.RALVELIN_Error(pub, IO.Path.Combine(server.DataFolder, "Error.Log"))
            _data = New Databank("DATA_PATH_TEST", "SA", "x", pub, err, 300, False)
            ' Both the server step and the opening must succeed before any table class can be
            ' used.
            Assert.True(_data.Dir_Server(-1))
            Assert.True(_data.Database_Open(_data.db_Name, _data.db_Name, "\", True, Nothing))
        End If
        Dim base = New Public_New(_data)
    End Sub

    <Fact>
    Public Sub Baseinfo_InsertEditSelectDelete()
        Dim row As New Baseinfo.clsRow
        ' Domain 41 with code 77; the returned id is positive only if the row was stored.
        Dim id As Long = row.Insert(5, 41, 0, 77, "آزمایشی")
        Assert.True(id > 0)
        Assert.Equal("آزمایشی", row.GetTitle(id))

        row.Reset()
        row.Title = "ویرایش شده"
        row.Edit(id)
        Dim found = row.Select("ID=" & id, "ID,CODE,TITLE")
        Assert.Equal(1, found.Rows.Count)
        Assert.Equal("ویرایش شده", found.Rows(0)("TITLE"))
        ' CODE comes back as a number, so it is compared as a Long.
        Assert.Equal(77L, CLng(found.Rows(0)("CODE")))

        row.Delete("ID=" & id)
        Assert.Equal(0, row.Select("ID=" & id, "*").Rows.Count)
    End Sub

    <Fact>
    Public Sub Basevalue_BelongsToItsBaseinfo()
        Dim info As New Baseinfo.clsRow
        Dim infoId As Long = info.Insert(5, 42, 0, 1, "ثابت")
        Dim value As New Basevalue.clsRow
        Dim valueId As Long = value.Insert(infoId, "1500", "1403/01/01", "1403/12/29")
        Dim found = value.Select("BSI_ID=" & infoId, "ID,Value,From_Date")
        Assert.Equal(valueId, CLng(found.Rows(0)("ID")))
        Assert.Equal("1500", found.Rows(0)("Value"))
        ' The value rows are deleted before the BaseInfo row they belong to.
        value.Delete("BSI_ID=" & infoId)
        info.Delete("ID=" & infoId)
        Assert.Equal(0, info.Select("ID=" & infoId, "*").Rows.Count)
    End Sub

    <Fact>
    Public Sub RolledBackTransaction_LeavesNoRow()
        Dim row As New Baseinfo.clsRow
        ' The insert runs inside transaction "BT"; the select made within it sees the uncommitted
        ' row, and the rollback removes it.
        _data.Begin_Transaction("BT")
        Dim id As Long = row.Insert(5, 41, 0, 88, "برگشت")
        Assert.Equal(1, row.Select("ID=" & id, "*").Rows.Count)
        _data.RollBack_Transaction()
        Assert.Equal(0, row.Select("ID=" & id, "*").Rows.Count)
    End Sub

    <Fact>
    Public Sub ScalarOfNoRow_IsNothing_AndBadSqlThrows()
        ' A query that matches no row gives Nothing, not an exception.
        Assert.Null(_data.ExecuteScalar(Nothing, "SELECT TITLE FROM BaseInfo WHERE ID = -1"))
        ' ThrowsAny passes for an exception of any type, so the test does not depend on which
        ' exception the data layer raises.
        Assert.ThrowsAny(Of Exception)(Sub() _data.ExecuteNonquery(Nothing, "UPDATE NoSuchTable SET X = 1"))
    End Sub
End Class
