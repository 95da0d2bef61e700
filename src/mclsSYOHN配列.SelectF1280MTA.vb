' Loads product rows into the caller's DataTable for the shelf entries of one company, store and
' gintTNMTNO value. An inline view takes store and code pairs from TANAKAN filtered by the global
' company, store and gintTNMTNO values, and SYOHN rows are joined to it on store and code. The SQL
' text is built here and passed with a new command to FncSQL_Read_Exec_Table, whose Boolean is
' returned unchanged.
Imports Oracle.DataAccess.Client

Partial Public Class mclsSYOHN配列

    '会社
    '店番

    '-------------------------------------------------------------------------------
    ' 機能      :条件に該当する商品データを取得する
    '
    ' 返り値    :True=正常終了 , False=異常終了
    '-------------------------------------------------------------------------------
    Public Function FncSyohn_Select_F1280MTA(ByRef dtbtable As DataTable) As Boolean
        Dim blnRtn As Boolean = True
        Dim cmdDB As New OracleCommand
        Dim strQuery As String = ""

        '---------------------------------------
        'SELECT部
        strQuery = ""
        strQuery = strQuery & "SELECT "
        ' NVL turns null columns into 0, so readers of the table get numbers instead of DBNull.
        strQuery = strQuery & "  NVL(A.TENPO    , 0) AS TENPO "
        strQuery = strQuery & " ,NVL(A.CD       , 0) AS CD "
        strQuery = strQuery & " ,NVL(A.BUMON    , 0) AS BUMON " & vbCrLf

        strQuery = strQuery & " ,NVL(A.SIIRE    , 0) AS SIIRE "
        strQuery = strQuery & " ,NVL(A.URITAX   , 0) AS URITAX "
        strQuery = strQuery & " ,NVL(A.DKIN     , 0) AS DKIN "
        strQuery = strQuery & " ,NVL(A.DKINS    , 0) AS DKINS " & vbCrLf

        strQuery = strQuery & " ,NVL(A.UKIN     , 0) AS UKIN "
        strQuery = strQuery & " ,NVL(A.UKINS    , 0) AS UKINS " & vbCrLf

        strQuery = strQuery & " ,NVL(A.TAXNO    , 0) AS TAXNO "
        strQuery = strQuery & " ,NVL(A.TAXNO2   , 0) AS TAXNO2 "
        ' This column is aliased to TAXNOD, so consumers must read that name, not TAXNO_D.
        strQuery = strQuery & " ,NVL(A.TAXNO_D  , 0) AS TAXNOD " & vbCrLf

        strQuery = strQuery & " FROM SYOHN A , " & vbCrLf
        strQuery = strQuery & "   ( SELECT NVL(X.TTENPO ,0 ) AS TTENPO "
        strQuery = strQuery & "           ,NVL(X.TJAN   ,0 ) AS TJAN " & vbCrLf

        strQuery = strQuery & "       FROM TANAKAN X "
        strQuery = strQuery & "      WHERE " & vbCrLf
        ' The global values are inserted directly into the SQL text, so they must be set before
        ' this call.
        strQuery = strQuery & "            X.KAISYA = " & gintKAISYA
        strQuery = strQuery & "        AND X.TENPO  = " & gintTENPO
        strQuery = strQuery & "        AND X.TNMTNO = " & gintTNMTNO & vbCrLf
        strQuery = strQuery & "    ) Z "

        strQuery = strQuery & " WHERE " & vbCrLf
        ' The inline view exposes only TTENPO and TJAN, so this unqualified KAISYA refers to the
        ' SYOHN column.
        strQuery = strQuery & "     KAISYA   = " & gintKAISYA
        strQuery = strQuery & " AND Z.TTENPO = A.TENPO "
        strQuery = strQuery & " AND Z.TJAN   = A.CD " & vbCrLf

        ' SQL発行
        blnRtn = FncSQL_Read_Exec_Table(cmdDB, Nothing, strQuery, dtbtable)

        cmdDB = Nothing

        Return blnRtn

    End Function

End Class
