' Writes one product row's sale-change values back to the Oracle SYOHN table with a single
' parameterized UPDATE. The function reads every value from the class's own fields (mintKAISYA,
' mintTENPO, mlngCD and the tax, amount, date, time and program fields), so those must be filled
' before it is called. It builds the SQL text, binds one input parameter per placeholder, and
' passes the command and text to FncSQL_write_Exec_No, whose Boolean result becomes the return
' value.
Imports System.Runtime.InteropServices.Marshal
Imports Oracle.DataAccess.Client

Partial Public Class mclsSYOHN配列
    '----- F0544MT 売変マスターテーブルのフィールド ------

    '*消費税
    '*売上/粗利額
    '編集日付

    Public Function FncSyohn_UpDate配列_F0544MT() As Boolean

        ' True is only a starting value; the result of FncSQL_write_Exec_No replaces it before the
        ' function returns.
        FncSyohn_UpDate配列_F0544MT = True
        Dim MyOraDB As New Oracle.DataAccess.Client.OracleCommand
        Dim strUPDate, strWHERE As String
        Dim prmKAISYA, prmTENPO, prmURITAX, prmUKINS, prmUKIN, prmDKINS, prmDKIN,
            prmHENDATE, prmKOSDATE, prmKOSTIME, prmTNMTNO, prmPGMID,
            prmCD As OracleParameter
        strUPDate = ""
        strWHERE = ""

        strUPDate = ""
        ' The SET list is kept apart from the WHERE text and the two are joined at the call; the
        ' placeholder order here, URITAX through PGMID and then KAISYA, TENPO, JAN, fixes the
        ' order in which parameters are added below.
        strUPDate = strUPDate & "UPDATE SYOHN SET"
        strUPDate = strUPDate & " URITAX= :URITAX,"
        strUPDate = strUPDate & " UKINS= :UKINS,"
        strUPDate = strUPDate & " UKIN= :UKIN ,"
        strUPDate = strUPDate & " DKINS= :DKINS,"
        strUPDate = strUPDate & " DKIN= :DKIN ,"
        strUPDate = strUPDate & " HENDATE= :HENDATE,"
        strUPDate = strUPDate & " KOSDATE= :KOSDATE,"
        strUPDate = strUPDate & " KOSTIME= :KOSTIME,"
        strUPDate = strUPDate & " TNMTNO= :TNMTNO, "
        strUPDate = strUPDate & " PGMID= :PGMID "
        strWHERE = ""
        strWHERE = strWHERE & " WHERE"
        strWHERE = strWHERE & "     KAISYA= :KAISYA "
        strWHERE = strWHERE & " AND TENPO= :TENPO "
        ' The key column CD is matched through the placeholder :JAN, which is why prmCD is created
        ' with the name JAN.
        strWHERE = strWHERE & " AND CD= :JAN "

        'プロパティにバインド変数の追加
        prmKAISYA = New OracleParameter("KAISYA", OracleDbType.Int32)
        prmTENPO = New OracleParameter("TENPO", OracleDbType.Int32)
        ' CD is bound as Int64 to match the Long field mlngCD.
        prmCD = New OracleParameter("JAN", OracleDbType.Int64)
        prmURITAX = New OracleParameter("URITAX", OracleDbType.Int32)
        ' Amounts are bound as Decimal so fractional values reach Oracle without floating-point
        ' rounding.
        prmUKINS = New OracleParameter("UKINS", OracleDbType.Decimal)
        prmUKIN = New OracleParameter("UKIN", OracleDbType.Decimal)
        prmDKINS = New OracleParameter("DKINS", OracleDbType.Decimal)
        prmDKIN = New OracleParameter("DKIN", OracleDbType.Decimal)
        prmHENDATE = New OracleParameter("HENDATE", OracleDbType.Int32)
        prmKOSDATE = New OracleParameter("KOSDATE", OracleDbType.Int32)
        prmKOSTIME = New OracleParameter("KOSTIME", OracleDbType.Int32)
        prmTNMTNO = New OracleParameter("TNMTNO", OracleDbType.Int32)
        prmPGMID = New OracleParameter("PGMID", OracleDbType.Varchar2)

        prmKAISYA.Direction = ParameterDirection.Input
        prmTENPO.Direction = ParameterDirection.Input
        prmCD.Direction = ParameterDirection.Input
        prmURITAX.Direction = ParameterDirection.Input
        prmUKINS.Direction = ParameterDirection.Input
        prmUKIN.Direction = ParameterDirection.Input
        prmDKINS.Direction = ParameterDirection.Input
        prmDKIN.Direction = ParameterDirection.Input
        prmHENDATE.Direction = ParameterDirection.Input
        prmKOSDATE.Direction = ParameterDirection.Input
        prmKOSTIME.Direction = ParameterDirection.Input
        prmTNMTNO.Direction = ParameterDirection.Input
        prmPGMID.Direction = ParameterDirection.Input

        ' Values are copied from the class fields at call time, so whatever those fields hold now
        ' is what gets written.
        prmKAISYA.Value = mintKAISYA
        prmTENPO.Value = mintTENPO
        prmCD.Value = mlngCD
        prmURITAX.Value = mintURITAX
        prmUKINS.Value = mdecUKINS
        prmUKIN.Value = mdecUKIN
        prmDKINS.Value = mdecDKINS
        prmDKIN.Value = mdecDKIN
        prmHENDATE.Value = mintHENDATE
        prmKOSDATE.Value = mintKOSDATE
        prmKOSTIME.Value = mintKOSTIME
        prmTNMTNO.Value = mintTNMTNO
        prmPGMID.Value = mstrPGMID

        With MyOraDB
            ' OracleCommand binds by position unless BindByName is set, so this Add order must
            ' follow the placeholder order in the SQL: the ten SET values first, then KAISYA,
            ' TENPO and JAN; swapping two lines would put values into the wrong columns or keys.
            .Parameters.Add(prmURITAX)
            .Parameters.Add(prmUKINS)
            .Parameters.Add(prmUKIN)
            .Parameters.Add(prmDKINS)
            .Parameters.Add(prmDKIN)
            .Parameters.Add(prmHENDATE)
            .Parameters.Add(prmKOSDATE)
            .Parameters.Add(prmKOSTIME)
            .Parameters.Add(prmTNMTNO)
            .Parameters.Add(prmPGMID)
            .Parameters.Add(prmKAISYA)
            .Parameters.Add(prmTENPO)
            .Parameters.Add(prmCD)
        End With

        '共通関数をコール
        FncSyohn_UpDate配列_F0544MT = FncSQL_write_Exec_No(MyOraDB, strUPDate & strWHERE)

        ' Clears the local reference to the command after the statement has run.
        MyOraDB = Nothing


    End Function

#Region "配列の追加・削除処理"


#End Region

End Class
