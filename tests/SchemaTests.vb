' The schema script through Common.ExecuteScriptComplete: tables with the seed rows, a view and a
' procedure answer afterwards.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SchemaTests
    <Test>
    Public Sub ScriptCreatesTablesViewsAndProcedures()
        TestDb.Open("s")
        Assert.AreEqual(1, NorvaRix.mSession.GetData("select * from setup where ID=1 and BranchID=1").Rows.Count)
        Assert.AreEqual(1, NorvaRix.mSession.GetData("select * from modes where stype='CASH'").Rows.Count)
        Assert.AreEqual(0, NorvaRix.mSession.GetData("select * from mfv").Rows.Count)
        Dim audited = NorvaRix.mSession.GetData("sp_IsTableAudited 'mf'")
        StringAssert.AreEqualIgnoringCase("ItemID", audited.Rows(0)("column_name").ToString)
    End Sub
End Class
