''' <summary>
''' Tests the routines that write SYOHN product rows from the parallel arrays: the insert, the
''' flag-driven update, the price, mix and stock updates, ending, delete, key lookup and the
''' stocktake listing. Each test fills the arrays, runs one routine, reads SYOHN back with Rows
''' before Finish, and compares columns. mbln有効 chooses which columns the general update writes, and
''' gintMax sets how many entries a routine handles.
''' </summary>
Public Class SyohnTests

    <Fact>
    Public Sub Insert_puts_every_column_in_its_own_column()
        Dim obj = Open()
        FillProducts(obj, 2)
        ' Entry 1 gets its own KANA, UKINS, TAXNO and MEMO3, and the other checked values come
        ' from the fill.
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
    Public Sub Update_changes_only_flagged_columns_and_the_stamps()
        Dim obj = Open()
        AddProducts(obj, 2)
        For i As Integer = 0 To 1
            obj.mstrNM(i) = "新" & i        'flag 5 set
            obj.mintBUMON(i) = 90           'flag 8 unset
            obj.mlngTANTO(i) = 7000 + i     'flag 24 unset
            obj.mintSYUKYU(i) = 20270100 + i 'flag 25 set: SYUKYU= :TANTO takes this by position
            obj.mdecDKINS(i) = 1D           'flag 35 unset
            obj.mdecDKIN(i) = 55D + i       'flag 36 set: DKIN= :DKINS takes this by position
            obj.mintKOSDATE(i) = 20261215
            obj.mstrPGMID(i) = "UPD"
        Next
        ' Only flags 5, 25 and 36 are set. BUMON therefore keeps 21, and TANTO and DKINS keep 0
        ' even though their arrays now hold 7001 and 1. For entry 1, SYUKYU becomes 20270101 and
        ' DKIN becomes 56, while KOSDATE and PGMID change without a flag of their own.
        obj.mbln有効(5) = True
        obj.mbln有効(25) = True
        obj.mbln有効(36) = True

        Assert.True(obj.FncSyohn_UpDate配列())

        Dim r = Rows(obj, "SELECT NM, BUMON, TANTO, SYUKYU, DKINS, DKIN, KOSDATE, PGMID FROM SYOHN ORDER BY CD").Rows(1)
        Finish(obj)
        Assert.Equal("新1", CStr(r("NM")))
        Assert.Equal(21D, CDec(r("BUMON")))
        Assert.Equal(0D, CDec(r("TANTO")))
        Assert.Equal(20270101D, CDec(r("SYUKYU")))
        Assert.Equal(0D, CDec(r("DKINS")))
        Assert.Equal(56D, CDec(r("DKIN")))
        Assert.Equal(20261215D, CDec(r("KOSDATE")))
        Assert.Equal("UPD", CStr(r("PGMID")))
    End Sub

    <Fact>
    Public Sub Price_update_sets_tax_class_and_prices_per_row()
        Dim obj = Open()
        AddProducts(obj, 2)
        ' Each row takes its tax class and four prices from the array entry with the same index.
        obj.mintURITAX = {1, 2}
        obj.mdecUKINS = {11D, 12D}
        obj.mdecUKIN = {210D, 220D}
        obj.mdecDKINS = {31D, 32D}
        obj.mdecDKIN = {140D, 150D}

        Assert.True(obj.FncSyohn_UpDate配列_F0544MT())

        Dim t = Rows(obj, "SELECT URITAX, UKINS, UKIN, DKINS, DKIN FROM SYOHN ORDER BY CD")
        Finish(obj)
        Assert.Equal({1D, 11D, 210D, 31D, 140D}, t.Rows(0).ItemArray.Select(Function(v) CDec(v)))
        Assert.Equal({2D, 12D, 220D, 32D, 150D}, t.Rows(1).ItemArray.Select(Function(v) CDec(v)))
    End Sub

    <Fact>
    Public Sub Mix_update_replaces_the_class_per_row()
        Dim obj = Open()
        AddProducts(obj, 2)
        ' Row i receives MIX from entry i.
        obj.mintMIX = {7, 8}

        Assert.True(obj.FncSyohn_UpDate配列_H1218NI())

        Dim t = Rows(obj, "SELECT MIX FROM SYOHN ORDER BY CD")
        Finish(obj)
        Assert.Equal({7D, 8D}, t.AsEnumerable().Select(Function(r) CDec(r("MIX"))))
    End Sub

    <Fact>
    Public Sub Stock_update_adds_to_the_stock_each_time_it_runs()
        Dim obj = Open()
        FillProducts(obj, 2)
        obj.mdecZKOSU = {10D, 20D}
        Assert.True(obj.FncSyohn_InSert配列())
        ' The update adds rather than sets. ZKOSU starts at 10 and 20 from the insert and gains 3
        ' and 4 twice, giving 16 and 28. ZDKEI and ZUKEI end at 60, 80, 100 and 120, which is
        ' twice the added amounts on top of 0.
        obj.mdecZKOSU = {3D, 4D}
        obj.mdecZDKEI = {30D, 40D}
        obj.mdecZUKEI = {50D, 60D}

        Assert.True(obj.FncSyohn_在庫_UpDate配列())
        Assert.True(obj.FncSyohn_在庫_UpDate配列())

        Dim t = Rows(obj, "SELECT ZKOSU, ZDKEI, ZUKEI FROM SYOHN ORDER BY CD")
        Finish(obj)
        Assert.Equal({16D, 60D, 100D}, t.Rows(0).ItemArray.Select(Function(v) CDec(v)))
        Assert.Equal({28D, 80D, 120D}, t.Rows(1).ItemArray.Select(Function(v) CDec(v)))
    End Sub

    <Fact>
    Public Sub Ending_products_sets_the_deletion_date_and_stamps_only()
        Dim obj = Open()
        AddProducts(obj, 2)
        ' Only DELDATE, KOSTIME and PGMID are expected to change; the keys and NM keep the values
        ' they were inserted with.
        obj.mintDELDATE = {20261231, 20270131}
        obj.mintKOSTIME = {1200, 1300}
        obj.mstrPGMID = {"H1294MT", "H1294MT"}

        Assert.True(obj.FncSyohn_UpDate_H1294MT())

        Dim t = Rows(obj, "SELECT KAISYA, TENPO, CD, NM, DELDATE, KOSTIME, PGMID FROM SYOHN ORDER BY CD")
        Finish(obj)
        Dim r = t.Rows(1)
        Assert.Equal({1D, 10D, 4900000000001D}, {CDec(r("KAISYA")), CDec(r("TENPO")), CDec(r("CD"))})
        Assert.Equal("商品1", CStr(r("NM")))
        Assert.Equal({20270131D, 1300D}, {CDec(r("DELDATE")), CDec(r("KOSTIME"))})
        Assert.Equal("H1294MT", CStr(r("PGMID")))
    End Sub

    <Fact>
    Public Sub Delete_removes_the_keyed_rows_and_keeps_the_others()
        Dim obj = Open()
        FillProducts(obj, 3)
        Assert.True(obj.FncSyohn_InSert配列())
        ' Entry 1 takes the third code and gintMax 2 stops after it, so 4900000000000 and
        ' 4900000000002 are removed and 4900000000001 stays.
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

        ' Clearing the log lets the FROM SYOHN check see only the failing call. gintMax 3 asks for
        ' a third entry beyond the two that were filled, and the call returns False.
        ClearLog()
        obj.gintMax = 3
        Assert.False(obj.FncSSyohn_Select配列())
        Finish(obj)
        Assert.Contains("FROM SYOHN", LogText())
    End Sub

    <Fact>
    Public Sub Stocktake_listing_joins_the_products_of_that_stocktake()
        Dim obj = Open()
        AddProducts(obj, 3)
        AddStocktake(obj, 5, 4900000000000, 4900000000002)
        AddStocktake(obj, 6, 4900000000001)
        obj.gintKAISYA = 1
        obj.gintTENPO = 10
        obj.gintTNMTNO = 5
        Dim dtb As New DataTable

        Assert.True(obj.FncSyohn_Select_F1280MTA(dtb))

        Finish(obj)
        ' The listing order is not fixed, so the rows are sorted by CD first. Stocktake 5 holds
        ' 4900000000000 and 4900000000002, and row 0 must carry TENPO 10, BUMON 20, UKIN 100.5 and
        ' DKIN 60.25 from the SYOHN row of 4900000000000.
        Dim listed = dtb.AsEnumerable().OrderBy(Function(r) CDec(r("CD"))).ToList()
        Assert.Equal({4900000000000D, 4900000000002D}, listed.Select(Function(r) CDec(r("CD"))))
        Assert.Equal({10D, 20D, 100.5D, 60.25D}, {CDec(listed(0)("TENPO")), CDec(listed(0)("BUMON")), CDec(listed(0)("UKIN")), CDec(listed(0)("DKIN"))})
    End Sub

End Class
