''' <summary>
''' Runs the batch object against a live database through the Batch helpers, reading SYOHN back
''' inside each test's own transaction. The first test checks which arrays each ReDim and Clear
''' routine resizes. The others show that a failing insert rolls back the whole transaction,
''' including earlier inserts, while a failing read only logs its SQL.
''' </summary>
Public Class ArrayAndFailureTests

    <Fact>
    Public Sub ReDim_Preserve_and_Clear_size_the_batch_arrays()
        Dim obj = Open()
        FillProducts(obj, 1)
        ' Element 0 from FillProducts is kept, and element 1 gets only its key fields below.
        obj.SubSyohn配列_Preserve(1)
        Assert.Equal(2, obj.mintDATE.Length)
        obj.mintKAISYA(1) = 1
        obj.mintTENPO(1) = 10
        obj.mlngCD(1) = 4900000000001
        obj.gintMax = 2
        Assert.True(obj.FncSyohn_InSert配列())
        Dim t = Rows(obj, "SELECT NM FROM SYOHN ORDER BY CD")
        Finish(obj)
        Assert.Equal("商品0", CStr(t.Rows(0)("NM")))
        ' Element 1's name was never set, so it was written as NULL.
        Assert.Equal(DBNull.Value, t.Rows(1)("NM"))

        obj.SubSyohn配列_Clear()
        Assert.Empty(obj.mlngCD)
        Assert.Empty(obj.mintDATE)
        obj.SubSyohn配列_ReDimHinban(2)
        obj.SubSyohn配列_ReDimLastSiire(3)
        ' ReDimLastSiire(3) sized mintKAISYA and mintDATE to 4 but left mstrKANA empty.
        Assert.Equal({4, 3, 4, 0}, {obj.mintKAISYA.Length, obj.mstrHINBAN.Length, obj.mintDATE.Length, obj.mstrKANA.Length})
        obj.SubSyohn配列_ClearLastSiire()
        Assert.Equal({0, 3, 0}, {obj.mintKAISYA.Length, obj.mstrHINBAN.Length, obj.mintDATE.Length})
        obj.SubSyohn配列_ClearHinban()
        obj.SubSyohn配列_RedimSyohnH(1)
        Assert.Equal({2, 2, 0}, {obj.mintHATDATE.Length, obj.mlngCD.Length, obj.mstrHINBAN.Length})
        obj.SubSyohn配列_ClearSyohnH()
        Assert.Equal({0, 0}, {obj.mintHATDATE.Length, obj.mlngCD.Length})
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub A_failing_write_rolls_back_the_whole_transaction_and_logs_the_SQL(autoRun As Boolean)
        Dim obj = Open()
        obj.gblnAutoRun = autoRun
        AddProducts(obj, 2)
        ' Element 1 still holds 4900000000001, which was inserted above, so this insert fails.
        obj.mlngCD(0) = 4900000000005       'new; row 1 is already there
        ClearLog()
        Dim stdErr As New IO.StringWriter
        Dim oldErr = Console.Error
        Console.SetError(stdErr)

        Try
            Assert.False(obj.FncSyohn_InSert配列())
        Finally
            Console.SetError(oldErr)
        End Try

        Dim t = Rows(obj, "SELECT CD FROM SYOHN")
        obj.mcnnMate.Close()
        ' No rows remain, so the rollback also removed the two rows AddProducts inserted.
        Assert.Equal(0, t.Rows.Count)
        Assert.Contains("INSERT INTO SYOHN (", LogText())
        ' The SQL reaches standard error only when gblnAutoRun is False.
        Assert.Equal(Not autoRun, stdErr.ToString().Contains("INSERT INTO SYOHN ("))
    End Sub

    <Fact>
    Public Sub A_failing_read_logs_and_leaves_the_transaction_open()
        Dim obj = Open()
        AddProducts(obj, 2)
        ClearLog()

        Assert.False(obj.FncSQL_Read_Exec_Table(New OracleCommand, Nothing, "SELECT * FROM NOSUCH", New DataTable))

        Assert.Contains("SELECT * FROM NOSUCH", LogText())
        Dim t = Rows(obj, "SELECT CD FROM SYOHN")
        Finish(obj)
        ' Both rows are still there, so the failed read did not end the transaction.
        Assert.Equal(2, t.Rows.Count)
    End Sub

End Class
