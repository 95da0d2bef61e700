' SYOHN_H, HINBAN, LASTSIIRE and TANAKAN.
Public Class OrderStockTests

    ''' <summary>
    ''' ReDim to upper bound 1 gives two entries, and every column gets a different value, so a
    ''' value bound to the wrong column shows up as a mismatch. gintMax 2 makes the routines handle
    ''' both entries.
    ''' </summary>
    Private Sub FillOrderSettings(obj As mclsSYOHN配列)
        obj.SubSyohn配列_RedimSyohnH(1)
        obj.mintKAISYA = {1, 1}
        obj.mintTENPO = {10, 10}
        obj.mlngCD = {4900000000000, 4900000000001}
        obj.mintHKUBN = {1, 2}
        obj.mintHATEN = {3, 4}
        obj.mdecHALOT = {5.5D, 6.5D}
        obj.mdecTZAIKO = {7D, 8D}
        obj.mintZHADATE = {20261201, 20261202}
        obj.mintHATDATE = {20261211, 20261212}
        obj.mstrPGMID = {"H", "H"}
        obj.gintMax = 2
    End Sub

    <Fact>
    Public Sub Order_settings_insert_puts_each_date_in_its_column()
        Dim obj = Open()
        FillOrderSettings(obj)

        Assert.True(obj.FncSyohnH_Insert配列())

        Dim t = Rows(obj, "SELECT CD, HKUBN, HATEN, HALOT, TZAIKO, ZHADATE, HATDATE FROM SYOHN_H ORDER BY CD")
        Finish(obj)
        ' ItemArray follows the SELECT order, so row 1 must hold entry 1's code, HKUBN, HATEN,
        ' HALOT, TZAIKO, ZHADATE and HATDATE in that order.
        Assert.Equal({4900000000001D, 2D, 4D, 6.5D, 8D, 20261202D, 20261212D}, t.Rows(1).ItemArray.Select(Function(v) CDec(v)))
    End Sub

    <Fact>
    Public Sub Order_settings_update_changes_only_flagged_columns_and_the_stamps()
        Dim obj = Open()
        FillOrderSettings(obj)
        Assert.True(obj.FncSyohnH_Insert配列())
        obj.mintHKUBN = {11, 12}
        obj.mintHATEN = {13, 14}
        obj.mdecHALOT = {15D, 16D}
        obj.mdecTZAIKO = {17D, 18D}
        obj.mintHATDATE = {20270111, 20270112}
        obj.mintZHADATE = {20270101, 20270102}
        obj.mintKOSDATE = {20261215, 20261215}
        ' Only flags 4, 8 and 9 are set. The expected row shows that together they cover HKUBN,
        ' HATDATE and ZHADATE, while HATEN, HALOT and TZAIKO keep their inserted 4, 6.5 and 8, and
        ' KOSDATE is written without a flag.
        obj.mbln有効(4) = True
        obj.mbln有効(8) = True
        obj.mbln有効(9) = True

        Assert.True(obj.FncSyohnH_Update配列())

        Dim t = Rows(obj, "SELECT HKUBN, HATEN, HALOT, TZAIKO, HATDATE, ZHADATE, KOSDATE FROM SYOHN_H ORDER BY CD")
        Finish(obj)
        Assert.Equal({12D, 4D, 6.5D, 8D, 20270112D, 20270102D, 20261215D}, t.Rows(1).ItemArray.Select(Function(v) CDec(v)))
    End Sub

    <Fact>
    Public Sub Order_settings_listing_gives_store_and_code_of_the_stocktake()
        Dim obj = Open()
        FillOrderSettings(obj)
        Assert.True(obj.FncSyohnH_Insert配列())
        ' Stocktake 5 holds only 4900000000001 and stocktake 6 only 4900000000000, so the listing
        ' for company 1, store 10 and stocktake 5 must give one row.
        AddStocktake(obj, 5, 4900000000001)
        AddStocktake(obj, 6, 4900000000000)
        obj.gintKAISYA = 1
        obj.gintTENPO = 10
        obj.gintTNMTNO = 5
        Dim dtb As New DataTable

        Assert.True(obj.FncSyohnH_Select_F1280MTA(dtb))

        Finish(obj)
        Dim r = Assert.Single(dtb.Rows)
        Assert.Equal({10D, 4900000000001D}, {CDec(r("TENPO")), CDec(r("CD"))})
    End Sub

    <Fact>
    Public Sub Product_number_insert_binds_by_position_and_writes_the_literals()
        Dim obj = Open()
        obj.SubSyohn配列_ReDimHinban(1)
        obj.mintKAISYA = {1, 1}
        obj.mintMAKER = {300, 301}
        obj.mstrHINBAN = {"A-1", "B-2"}
        obj.mstrNM = {"シャツ", "靴下"}
        obj.mintKISETU = {1, 2}
        obj.mdecUKIN = {1980D, 480D}
        obj.mintITAK = {3, 4}
        obj.mintSETDATE = {20261215, 20261215}
        obj.mstrPGMID = {"HIN", "HIN"}
        obj.gintMax = 2

        Assert.True(obj.FncHinban_Insert配列())

        Dim r = Rows(obj, "SELECT * FROM HINBAN ORDER BY MAKER").Rows(1)
        Finish(obj)
        ' The arrays never set COLOR, ITEM, LABELNO, TEIKA or HENDATE, yet the insert writes a
        ' single space to COLOR and 0 to the other four as fixed values.
        Assert.Equal({"B-2", "靴下", " ", "HIN"}, {CStr(r("HINBAN")), CStr(r("NM")), CStr(r("COLOR")), CStr(r("PGMID"))})
        Assert.Equal({2D, 480D, 4D, 20261215D}, {CDec(r("KISETU")), CDec(r("UKIN")), CDec(r("ITAK")), CDec(r("SETDATE"))})
        Assert.Equal({0D, 0D, 0D, 0D}, {CDec(r("ITEM")), CDec(r("LABELNO")), CDec(r("TEIKA")), CDec(r("HENDATE"))})
    End Sub

    ''' <summary>
    ''' Each value is offset by the index. For entry 1 this gives code 4900000000001, date 20261202,
    ''' SIIRE 501, DKIN 61, DKINS 41, UKIN 101 and UKINS 31, which is the row checked after the
    ''' insert.
    ''' </summary>
    Private Sub FillLastPurchases(obj As mclsSYOHN配列, n As Integer)
        obj.SubSyohn配列_ReDimLastSiire(n - 1)
        For i As Integer = 0 To n - 1
            obj.mintKAISYA(i) = 1
            obj.mintTENPO(i) = 10
            obj.mlngCD(i) = 4900000000000 + i
            obj.mintDATE(i) = 20261201 + i
            obj.mintSIIRE(i) = 500 + i
            obj.mdecDKIN(i) = 60D + i
            obj.mdecDKINS(i) = 40D + i
            obj.mdecUKIN(i) = 100D + i
            obj.mdecUKINS(i) = 30D + i
        Next
        obj.gintMax = n
    End Sub

    <Fact>
    Public Sub Last_purchase_insert_puts_each_price_in_its_column()
        Dim obj = Open()
        FillLastPurchases(obj, 2)

        Assert.True(obj.FncLasrSiire_Insert配列())

        ' The code is stored in JAN and the date in LDATE.
        Dim t = Rows(obj, "SELECT JAN, LDATE, SIIRE, DKIN, DKINS, UKIN, UKINS FROM LASTSIIRE ORDER BY JAN")
        Finish(obj)
        Assert.Equal({4900000000001D, 20261202D, 501D, 61D, 41D, 101D, 31D}, t.Rows(1).ItemArray.Select(Function(v) CDec(v)))
    End Sub

    <Fact>
    Public Sub Last_purchase_delete_removes_the_keyed_rows()
        Dim obj = Open()
        FillLastPurchases(obj, 3)
        Assert.True(obj.FncLasrSiire_Insert配列())
        ' Entry 1 takes both the code and the date of entry 2, and gintMax 2 stops after it, so
        ' the delete removes 4900000000000 and 4900000000002 and keeps 4900000000001.
        obj.mlngCD(1) = 4900000000002
        obj.mintDATE(1) = 20261203
        obj.gintMax = 2

        Assert.True(obj.FncLastSiire_Delete配列())

        Dim t = Rows(obj, "SELECT JAN FROM LASTSIIRE")
        Finish(obj)
        Assert.Equal(4900000000001D, CDec(Assert.Single(t.Rows)("JAN")))
    End Sub

    <Fact>
    Public Sub Stocktake_insert_writes_the_T_arrays()
        Dim obj = Open()

        ' The two codes give two rows for stocktake 5, and the row sorted second belongs to
        ' 4900000000001.
        AddStocktake(obj, 5, 4900000000000, 4900000000001)

        Dim t = Rows(obj, "SELECT KAISYA, TENPO, TNMTNO, TTENPO, TBUMON, TJAN, TYOU, TANA FROM TANAKAN ORDER BY TJAN")
        Finish(obj)
        Assert.Equal({1D, 10D, 5D, 10D, 31D, 4900000000001D, 6D, 2D}, t.Rows(1).ItemArray.Select(Function(v) CDec(v)))
    End Sub

    <Fact>
    Public Sub Stocktake_delete_clears_only_that_stocktake()
        Dim obj = Open()
        AddStocktake(obj, 5, 4900000000000, 4900000000001)
        AddStocktake(obj, 6, 4900000000002)
        ' The delete is keyed by gintKAISYA, gintTENPO and gintTNMTNO, so only the row of
        ' stocktake 6 remains.
        obj.gintKAISYA = 1
        obj.gintTENPO = 10
        obj.gintTNMTNO = 5

        Assert.True(obj.FncTanakan_Delete())

        Dim t = Rows(obj, "SELECT TNMTNO FROM TANAKAN")
        Finish(obj)
        Assert.Equal(6D, CDec(Assert.Single(t.Rows)("TNMTNO")))
    End Sub

End Class
