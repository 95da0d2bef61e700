' Adds two products, puts them on a stocktake, lists the stocktake's products and commits,
' as the larger program does with mclsSYOHN配列.
Module Program
    Sub Main()
        Dim obj As New mclsSYOHN配列
        obj.mcnnMate.ConnectionString =
            If(Environment.GetEnvironmentVariable("SYOHN_DB"), "Data Source=localhost;Port=3306;User Id=syohn;Password=syohn;Database=SYOHN")
        obj.mcnnMate.Open()
        obj.mtrnOracle = obj.mcnnMate.BeginTransaction()

        obj.SubSyohn配列_ReDim(1)
        ' These assignments replace six arrays with two-element literals. The loop below writes
        ' indexes 0 and 1 of the other arrays, so those arrays must already hold at least two
        ' elements.
        obj.mintTNMTNO = {5, 5}
        obj.mintTTENPO = {10, 10}
        obj.mintTBUMON = {21, 22}
        obj.mlngTJAN = {4901234567894, 4909876543210}
        obj.mintTYOU = {0, 0}
        obj.mintTANA = {1, 2}
        For i As Integer = 0 To 1
            obj.mintKAISYA(i) = 1
            obj.mintTENPO(i) = 10
            ' Element i of the product arrays takes the JAN and department of stocktake entry i,
            ' so each product matches the stocktake line at the same index.
            obj.mlngCD(i) = obj.mlngTJAN(i)
            obj.mstrNM(i) = If(i = 0, "緑茶 500ml", "おにぎり 鮭")
            obj.mintBUMON(i) = obj.mintTBUMON(i)
            obj.mdecUKIN(i) = If(i = 0, 150D, 130D)
            obj.mdecDKIN(i) = If(i = 0, 92.5D, 80D)
            obj.mstrPGMID(i) = "EXAMPLE"
        Next
        obj.gintMax = 2
        Console.WriteLine("FncSyohn_InSert配列: " & obj.FncSyohn_InSert配列())
        Console.WriteLine("FncTanakan_Insert配列: " & obj.FncTanakan_Insert配列())

        ' The listing is keyed by scalar fields, not arrays. The values 1, 10 and 5 match the
        ' company, store and stocktake number written above.
        obj.gintKAISYA = 1
        obj.gintTENPO = 10
        obj.gintTNMTNO = 5
        Dim dtbList As New DataTable
        Console.WriteLine("FncSyohn_Select_F1280MTA: " & obj.FncSyohn_Select_F1280MTA(dtbList))
        For Each row As DataRow In dtbList.Rows
            Console.WriteLine($"  CD {row("CD")}  BUMON {row("BUMON")}  UKIN {row("UKIN")}  DKIN {row("DKIN")}")
        Next

        obj.mtrnOracle.Commit()
        obj.mcnnMate.Close()
    End Sub
End Module
