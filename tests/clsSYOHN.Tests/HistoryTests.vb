''' <summary>
''' Tests the routines that copy SYOHN product rows into the SSYOHN history table, mark ended
''' products, delete history rows and write SYOHNPR before-images. Each test fills the arrays or
''' tables, runs one routine, reads the table back with Rows before Finish, and compares the result.
''' gintMax sets how many array entries a routine handles, so lowering it after an insert limits the
''' next call to the first entries.
''' </summary>
Public Class HistoryTests

    <Fact>
    Public Sub Copy_puts_the_products_into_the_history_unchanged()
        Dim obj = Open()
        AddProducts(obj, 2)

        Assert.True(obj.FncSSyohn_InsertSelect配列())

        Dim s = Rows(obj, "SELECT * FROM SYOHN ORDER BY CD")
        Dim h = Rows(obj, "SELECT * FROM SSYOHN ORDER BY CD")
        Finish(obj)
        Assert.Equal(2, h.Rows.Count)
        ' Both reads sort by CD, so row i of one table matches row i of the other. Every SSYOHN
        ' column except DELFLAG must equal the SYOHN column of the same name, and a plain copy
        ' leaves DELFLAG at 0.
        For i As Integer = 0 To 1
            For Each col As DataColumn In h.Columns
                If col.ColumnName = "DELFLAG" Then
                    Assert.Equal(0D, CDec(h.Rows(i)(col)))
                Else
                    Assert.Equal(Of Object)(s.Rows(i)(col.ColumnName), h.Rows(i)(col))
                End If
            Next
        Next
    End Sub

    <Fact>
    Public Sub Store0_copy_takes_the_store0_row_under_the_callers_store()
        Dim obj = Open()
        FillProducts(obj, 4)
        obj.mintTENPO(0) = 0
        obj.mintTENPO(1) = 0
        ' Entries 2 and 3 reuse the codes of entries 0 and 1, so after the insert each of these
        ' codes exists under store 0 and also under a second store.
        obj.mlngCD(2) = obj.mlngCD(0)
        obj.mlngCD(3) = obj.mlngCD(1)
        Assert.True(obj.FncSyohn_InSert配列())
        obj.mintTENPO(0) = 10
        obj.mintTENPO(1) = 10
        ' Entries 0 and 1 now name store 10, and gintMax 2 limits the copy to them. The expected
        ' names 商品0 and 商品1 are those of the store-0 rows, while TENPO takes the caller's 10.
        obj.gintMax = 2

        Assert.True(obj.FncSSyohn_InsertSelect配列_Ten0())

        Dim t = Rows(obj, "SELECT TENPO, NM FROM SSYOHN ORDER BY CD")
        Finish(obj)
        Assert.Equal({10D, 10D}, t.AsEnumerable().Select(Function(r) CDec(r("TENPO"))))
        Assert.Equal({"商品0", "商品1"}, t.AsEnumerable().Select(Function(r) CStr(r("NM"))))
    End Sub

    <Fact>
    Public Sub Ended_copy_marks_the_history_rows_with_flag_3()
        Dim obj = Open()
        FillProducts(obj, 2)
        ' The FPOINT of 7 shows that the ended copy carries columns across unchanged while it sets
        ' DELFLAG to 3.
        obj.mintFPOINT(1) = 7
        Assert.True(obj.FncSyohn_InSert配列())

        Assert.True(obj.FncSSyohn_InsertSelect_H1294MT())

        Dim t = Rows(obj, "SELECT CD, NM, FPOINT, DELFLAG FROM SSYOHN ORDER BY CD")
        Finish(obj)
        Assert.Equal({3D, 3D}, t.AsEnumerable().Select(Function(r) CDec(r("DELFLAG"))))
        Assert.Equal("商品1", CStr(t.Rows(1)("NM")))
        Assert.Equal(Of Object)(7D, t.Rows(1)("FPOINT"))
    End Sub

    <Fact>
    Public Sub History_delete_removes_the_keyed_rows()
        Dim obj = Open()
        AddProducts(obj, 3)
        Assert.True(obj.FncSSyohn_InsertSelect配列())
        ' Entry 1 now holds the third code and gintMax 2 stops after it, so the delete removes
        ' 4900000000000 and 4900000000002 and keeps 4900000000001.
        obj.mlngCD(1) = 4900000000002
        obj.gintMax = 2

        Assert.True(obj.FncSSyohn_Delete配列())

        Dim t = Rows(obj, "SELECT CD FROM SSYOHN")
        Finish(obj)
        Assert.Equal(4900000000001D, CDec(Assert.Single(t.Rows)("CD")))
    End Sub

    <Fact>
    Public Sub Before_image_gets_its_own_sequence_and_the_PR_values()
        Dim obj = Open()
        AddProducts(obj, 2)
        obj.mintPR_MODE = 2
        obj.mintPR_DATE = 20261215
        obj.mintPR_TIME = 93000
        obj.mintPR_TNMTNO = 4
        obj.mlngPR_TANTO = 123456789012
        ' The apostrophe checks that PR_PGMID is stored exactly as written.
        obj.mstrPR_PGMID = "AB'C"

        Assert.True(obj.FncSyohnPR_InsertSelect配列())

        Dim t = Rows(obj, "SELECT CD, NM, PR_SEQ, PR_MODE, PR_DATE, PR_TIME, PR_TNMTNO, PR_TANTO, PR_PGMID FROM SYOHNPR ORDER BY CD")
        Finish(obj)
        Assert.Equal(2, t.Rows.Count)
        Assert.NotEqual(CDec(t.Rows(0)("PR_SEQ")), CDec(t.Rows(1)("PR_SEQ")))
        Dim r = t.Rows(1)
        Assert.Equal("商品1", CStr(r("NM")))
        Assert.Equal({2D, 20261215D, 93000D, 4D, 123456789012D}, {CDec(r("PR_MODE")), CDec(r("PR_DATE")), CDec(r("PR_TIME")), CDec(r("PR_TNMTNO")), CDec(r("PR_TANTO"))})
        Assert.Equal("AB'C", CStr(r("PR_PGMID")))
    End Sub

End Class
