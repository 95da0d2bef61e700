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

End Class
