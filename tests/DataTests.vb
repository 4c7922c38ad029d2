''' <summary>The program's own data code (Module1, Module2, Module3, Module5) against the database.</summary>
Public Class DataTests
    Implements IClassFixture(Of DatabaseFixture)
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Modal.Reset()
    End Sub

    <Fact>
    Public Sub OriginalTableInsertsChangesAndDeletesRowsThroughTheCommandBuilder()
        Dim ds As New DataSet, da As New SqlDataAdapter
        ' The WHERE clause matches no row, so the table arrives empty but carries the schema the
        ' adapter needs to build its insert, update and delete commands.
        FillOriginalTable(ds, da, "SELECT * FROM Pay_Cost WHERE SelfNumber='------'", "Pay_Cost")
        Dim row = ds.Tables("Pay_Cost").NewRow()
        ' The time ends in 998 ms, which is read back as 997 because the column stores time in
        ' steps of about 1/300 s, as SQL Server datetime does.
        row("SelfNumber") = "FY2024030001" : row("BillDate") = New Date(2024, 3, 5, 14, 3, 2, 998)
        row("PaySum") = 0.1 + 0.2 : row("ClientName") = "甲客户"
        ds.Tables("Pay_Cost").Rows.Add(row)
        UpdOriginalTable(ds, da, "Pay_Cost")
        ' The first update accepted the insert, so these edits mark the row Modified and the
        ' second call sends an UPDATE. The count of one below shows the row was not inserted
        ' twice.
        row("PaySum") = 12.5 : row("AccMemo1") = "改过"
        UpdOriginalTable(ds, da, "Pay_Cost")
        Dim saved = db.Rows("SELECT * FROM Pay_Cost").Rows
        Assert.Equal(1, saved.Count)
        Assert.Equal(12.5, saved(0)("PaySum"))
        Assert.Equal("改过", saved(0)("AccMemo1"))
        Assert.Equal(New Date(2024, 3, 5, 14, 3, 2, 997), saved(0)("BillDate"))
        row.Delete()
        UpdOriginalTable(ds, da, "Pay_Cost")
        Assert.Equal(0, db.Scalar("SELECT count(*) FROM Pay_Cost"))
        Assert.Empty(Modal.Messages)
    End Sub

    <Fact>
    Public Sub ReadOnlyTableIsNothingWhenTheQueryFails()
        ' The settings table is seeded with 15 rows. A failing query returns Nothing instead of
        ' throwing.
        Assert.Equal(15, InstanceReadOnlyDt("SELECT * FROM _sysShezhi ORDER BY xtID").Rows.Count)
        Assert.Null(InstanceReadOnlyDt("SELECT * FROM NoSuchTable"))
    End Sub

    <Fact>
    Public Sub MaxRecordIsZeroForAnEmptyTable()
        ' An empty table gives 0 rather than DBNull; after one row numbered 41, the maximum is 41.
        Assert.Equal(0L, TableMaxRecord("Machine_Plan", "Sys_RecordNo"))
        db.Execute("INSERT INTO Machine_Plan (Sys_RecordNo, MachineName) VALUES (@n, @m)", 41, "海德堡")
        Assert.Equal(41L, TableMaxRecord("Machine_Plan", "Sys_RecordNo"))
    End Sub

    <Fact>
    Public Sub DocumentNumbersCountWithinTheCurrentMonth()
        Assert.Equal(0, GetCurIdtNumber("Pay_InCome"))
        Dim lastMonth = Today.AddMonths(-1)
        ' Two numbers are from this month (0007 and 0003) and one is from last month (0042). The
        ' result is 7: the highest number of the current month, not the row count and not 42.
        db.Execute("INSERT INTO Pay_InCome (SelfNumber) VALUES (@a), (@b), (@c)",
                   "QS" & Today.ToString("yyyyMM") & "0007", "QS" & Today.ToString("yyyyMM") & "0003", "QS" & lastMonth.ToString("yyyyMM") & "0042")
        Assert.Equal(7, GetCurIdtNumber("Pay_InCome"))
    End Sub

    <Fact>
    Public Sub PermissionsFollowTheUsersColumns()
        ' An unknown permission column (P999) or an unknown user (nobody) gives False rather than
        ' an error.
        Assert.True(havePermit("P01", "admin"))
        Assert.False(havePermit("P01", "user"))
        Assert.True(havePermit("P11", "user"))
        Assert.False(havePermit("P999", "admin"))
        Assert.False(havePermit("P11", "nobody"))
    End Sub

    <Fact>
    Public Sub DelAllEmptiesATableAndReportsAFailure()
        db.Execute("INSERT INTO Idt_Sheji (SelfNumber) VALUES (@a), (@b)", "SJ2024030001", "SJ2024030002")
        DelAll("Idt_Sheji")
        Assert.Equal(0, db.Scalar("SELECT count(*) FROM Idt_Sheji"))
        ' A missing table is reported as a single message naming it, instead of an exception.
        DelAll("NoSuchTable")
        Assert.Contains("NoSuchTable", Assert.Single(Modal.Messages))
    End Sub
End Class
