' Test helper: the caller's part of the larger program. Opens mcnnMate from the SYOHN_DB setting,
' begins mtrnOracle, and reads what reached the tables inside that transaction.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Batch
    Public ReadOnly ConnectionString As String =
        If(Environment.GetEnvironmentVariable("SYOHN_DB"), "Data Source=localhost;Port=3306;User Id=syohn;Password=syohn;Database=SYOHN")

    Public Function Open() As mclsSYOHN配列
        Dim obj As New mclsSYOHN配列
        obj.mcnnMate.ConnectionString = ConnectionString
        obj.mcnnMate.Open()
        obj.mtrnOracle = obj.mcnnMate.BeginTransaction()
        Return obj
    End Function

    ' Sizes the arrays for n products and fills product i (from 0) with code 4900000000000 + i,
    ' company 1, store 10, and a few values derived from i.
    Public Sub FillProducts(obj As mclsSYOHN配列, n As Integer)
        obj.SubSyohn配列_ReDim(n - 1)
        For i As Integer = 0 To n - 1
            obj.mintKAISYA(i) = 1
            obj.mintTENPO(i) = 10
            obj.mlngCD(i) = 4900000000000 + i
            obj.mstrNM(i) = "商品" & i
            obj.mintBUMON(i) = 20 + i
            obj.mdecUKIN(i) = 100.5D + i
            obj.mdecDKIN(i) = 60.25D + i
            obj.mstrPGMID(i) = "TEST"
        Next
        obj.gintMax = n
    End Sub

    Public Sub AddProducts(obj As mclsSYOHN配列, n As Integer)
        FillProducts(obj, n)
        Assert.True(obj.FncSyohn_InSert配列())
    End Sub

    ' Puts the given codes of store 10 on stocktake tnmtno of company 1, store 10.
    Public Sub AddStocktake(obj As mclsSYOHN配列, tnmtno As Integer, ParamArray jans() As Long)
        Dim n As Integer = jans.Length
        obj.mintKAISYA = Enumerable.Repeat(1, n).ToArray()
        obj.mintTENPO = Enumerable.Repeat(10, n).ToArray()
        obj.mintTNMTNO = Enumerable.Repeat(tnmtno, n).ToArray()
        obj.mintTTENPO = Enumerable.Repeat(10, n).ToArray()
        obj.mintTBUMON = Enumerable.Range(30, n).ToArray()
        obj.mlngTJAN = jans
        obj.mintTYOU = Enumerable.Range(5, n).ToArray()
        obj.mintTANA = Enumerable.Range(1, n).ToArray()
        obj.gintMax = n
        Assert.True(obj.FncTanakan_Insert配列())
    End Sub

    ' Rows of a query run on the batch's own connection and transaction.
    Public Function Rows(obj As mclsSYOHN配列, sql As String) As DataTable
        Dim cmd As New OracleCommand With {.CommandText = sql, .Connection = obj.mcnnMate}
        Dim dtb As New DataTable
        Dim rdr = cmd.ExecuteReader()
        dtb.Load(rdr)
        rdr.Close()
        Return dtb
    End Function

    ' The error log that the library's failing calls append to.
    Public ReadOnly LogFile As String = IO.Path.Combine(AppContext.BaseDirectory, "LOG", "clsSYOHN配列.log")

    Public Sub ClearLog()
        If IO.File.Exists(LogFile) Then IO.File.Delete(LogFile)
    End Sub

    Public Function LogText() As String
        Return If(IO.File.Exists(LogFile), IO.File.ReadAllText(LogFile), "")
    End Function

    Public Sub Finish(obj As mclsSYOHN配列)
        obj.mtrnOracle.Rollback()
        obj.mcnnMate.Close()
    End Sub
End Module
