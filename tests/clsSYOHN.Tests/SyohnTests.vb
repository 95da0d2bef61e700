Public Class SyohnTests

    <Fact>
    Public Sub Insert_puts_every_column_in_its_own_column()
        Dim obj = Open()
        FillProducts(obj, 2)
        obj.mstrKANA(1) = "ショウヒン"
        obj.mdecUKINS(1) = 91.5D
        obj.mintTAXNO(1) = 10
        obj.mstrMEMO3(1) = "写真"

        Assert.True(obj.FncSyohn_InSert配列())

        Dim t = Rows(obj, "SELECT CD, NM, KANA, BUMON, UKINS, UKIN, DKIN, TAXNO, MEMO3, PGMID FROM SYOHN ORDER BY CD")
        Finish(obj)
        Assert.Equal(2, t.Rows.Count)
        Dim r = t.Rows(1)
        Assert.Equal(4900000000001D, CDec(r("CD")))
        Assert.Equal("商品1", CStr(r("NM")))
        Assert.Equal("ショウヒン", CStr(r("KANA")))
        Assert.Equal(21D, CDec(r("BUMON")))
        Assert.Equal(91.5D, CDec(r("UKINS")))
        Assert.Equal(101.5D, CDec(r("UKIN")))
        Assert.Equal(61.25D, CDec(r("DKIN")))
        Assert.Equal(10D, CDec(r("TAXNO")))
        Assert.Equal("写真", CStr(r("MEMO3")))
        Assert.Equal("TEST", CStr(r("PGMID")))
    End Sub

    <Fact>
    Public Sub Delete_removes_the_keyed_rows_and_keeps_the_others()
        Dim obj = Open()
        FillProducts(obj, 3)
        Assert.True(obj.FncSyohn_InSert配列())
        obj.mlngCD(1) = 4900000000002
        obj.gintMax = 2

        Assert.True(obj.FncSyohn_Delete配列())

        Dim t = Rows(obj, "SELECT CD FROM SYOHN")
        Finish(obj)
        Assert.Equal(4900000000001D, CDec(Assert.Single(t.Rows)("CD")))
    End Sub

    <Fact>
    Public Sub Lookup_runs_on_existing_keys_and_logs_when_it_cannot_run()
        Dim obj = Open()
        FillProducts(obj, 2)
        Assert.True(obj.FncSyohn_InSert配列())
        Assert.True(obj.FncSSyohn_Select配列())

        ClearLog()
        obj.gintMax = 3
        Assert.False(obj.FncSSyohn_Select配列())
        Finish(obj)
        Assert.Contains("FROM SYOHN", LogText())
    End Sub

End Class
