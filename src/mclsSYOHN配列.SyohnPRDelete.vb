' These two functions archive and then remove a single product row in table SYOHN, picked by
' company, store and code taken from the class fields mintKAISYA, mintTENPO and mlngCD. The insert
' copies the matching SYOHN row into SYOHNPR and adds a sequence number plus values from the
' mintPR_/mlngPR_/mstrPR_ fields. The delete removes rows with the same three keys. Both build SQL
' text with three bound parameters, pass the command and text to FncSQL_write_Exec_No, and return
' its Boolean. A copy is left in SYOHNPR only if the insert runs before the delete, but neither
' function checks that the other has run.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Oracle.DataAccess.Client

Partial Public Class mclsSYOHN配列

    '----------------------------------------------------------------------
    'FncSyohnPR_InsertSelect配列
    '   SYOHNPRへ趣旨をInsert
    '
    '   戻り値  true      :   成功（書き込み可能）
    '           false      :   失敗
    '----------------------------------------------------------------------
    Public Function FncSyohnPR_InsertSelect配列() As Boolean

        ' Each of these three parameters fills one placeholder in the WHERE clause built below:
        ' :KAISYA, :TENPO and :JAN.
        Dim pc_Kaisya As OracleParameter
        Dim pc_Tenpo As OracleParameter
        Dim pc_Jan As OracleParameter

        Dim cmdSYOHN As OracleCommand
        ' The command is created empty, and the SQL text goes to FncSQL_write_Exec_No as a
        ' separate argument, so nothing here sets CommandText or a connection.
        cmdSYOHN = New OracleCommand
        Dim strSQL As String

        Dim bolRet As Boolean
        ' This starting True is always replaced by the result of FncSQL_write_Exec_No before the
        ' return.
        bolRet = True

        strSQL = ""

        strSQL = ""
        ' INSERT ... SELECT matches columns by position, not by name. The n-th name in this list
        ' receives the n-th expression in the SELECT list below. To add or move a column, change
        ' both lists at the same position. A column left out of one list makes the counts differ
        ' or shifts every later value into the wrong column.
        strSQL = strSQL & "INSERT INTO SYOHNPR ("
        strSQL = strSQL & "  KAISYA  "
        strSQL = strSQL & " ,TENPO   "
        strSQL = strSQL & " ,CD      "
        strSQL = strSQL & " ,SCD     "
        strSQL = strSQL & " ,NM      "
        strSQL = strSQL & " ,KANA    "
        strSQL = strSQL & " ,KIKAKU  "
        strSQL = strSQL & " ,BUMON   "
        strSQL = strSQL & " ,MAKER   "
        strSQL = strSQL & " ,CLASS   "
        strSQL = strSQL & " ,REPOT   "
        strSQL = strSQL & " ,HINBAN  "
        strSQL = strSQL & " ,COLOR   "
        strSQL = strSQL & " ,SSIZE   "
        strSQL = strSQL & " ,URITAX  "
        strSQL = strSQL & " ,SIRTAX  "
        strSQL = strSQL & " ,ITAK    "
        strSQL = strSQL & " ,SETKUB  "
        strSQL = strSQL & " ,NKUBN1  "
        strSQL = strSQL & " ,NKUBN2  "
        strSQL = strSQL & " ,PBAISU  "
        strSQL = strSQL & " ,MIX     "
        strSQL = strSQL & " ,TANABAN "
        strSQL = strSQL & " ,TANTO   "
        strSQL = strSQL & " ,SYUKYU  "
        strSQL = strSQL & " ,DOSUU   "
        strSQL = strSQL & " ,YOURYOU "
        strSQL = strSQL & " ,IRISUU  "
        strSQL = strSQL & " ,TANI    "
        strSQL = strSQL & " ,TEIKA   "
        strSQL = strSQL & " ,IDKIN   "
        strSQL = strSQL & " ,SIIRE   "
        strSQL = strSQL & " ,UKINS   "
        strSQL = strSQL & " ,UKIN    "
        strSQL = strSQL & " ,DKINS   "
        strSQL = strSQL & " ,DKIN    "
        strSQL = strSQL & " ,TUKINS  "
        strSQL = strSQL & " ,TUKIN   "
        strSQL = strSQL & " ,TDKINS  "
        strSQL = strSQL & " ,TDKIN   "
        strSQL = strSQL & " ,SIIRE1  "
        strSQL = strSQL & " ,UKINS1  "
        strSQL = strSQL & " ,UKIN1   "
        strSQL = strSQL & " ,DKINS1  "
        strSQL = strSQL & " ,DKIN1   "
        strSQL = strSQL & " ,SIIRE2  "
        strSQL = strSQL & " ,UKINS2  "
        strSQL = strSQL & " ,UKIN2   "
        strSQL = strSQL & " ,DKINS2  "
        strSQL = strSQL & " ,DKIN2   "
        strSQL = strSQL & " ,KUKIN1  "
        strSQL = strSQL & " ,KUKIN2  "
        strSQL = strSQL & " ,KUKIN3  "
        strSQL = strSQL & " ,UDATE   "
        strSQL = strSQL & " ,SETDATE "
        strSQL = strSQL & " ,HENDATE "
        strSQL = strSQL & " ,DELDATE "
        strSQL = strSQL & " ,KOSDATE "
        strSQL = strSQL & " ,KOSTIME "
        strSQL = strSQL & " ,TNMTNO  "
        strSQL = strSQL & " ,PGMID   "
        strSQL = strSQL & " ,SSDATE  "
        strSQL = strSQL & " ,ESDATE  "
        strSQL = strSQL & " ,COLONO  "
        strSQL = strSQL & " ,SIZENO  "
        strSQL = strSQL & " ,KISETU  "
        strSQL = strSQL & " ,GENKA   "
        strSQL = strSQL & " ,PRES    "
        strSQL = strSQL & " ,KIKAKCD1"
        strSQL = strSQL & " ,KIKAKCD2"
        strSQL = strSQL & " ,KIKAKCD3"
        strSQL = strSQL & " ,KIKAKCD4"
        strSQL = strSQL & " ,KIKAKCD5"
        strSQL = strSQL & " ,KIKAKCD6"
        strSQL = strSQL & " ,HINKUBN1"
        strSQL = strSQL & " ,HINKUBN2"
        strSQL = strSQL & " ,ZKOSU   "
        strSQL = strSQL & " ,ZDKEI   "
        strSQL = strSQL & " ,ZUKEI   "
        strSQL = strSQL & " ,OPEN1   "
        strSQL = strSQL & " ,KINKYU "
        strSQL = strSQL & " ,KDATE "
        strSQL = strSQL & " ,HUkin1    "
        strSQL = strSQL & " ,HUkin1S   "
        strSQL = strSQL & " ,HUkin2    "
        strSQL = strSQL & " ,HUkin2S   "
        strSQL = strSQL & " ,HUkin3    "
        strSQL = strSQL & " ,HUkin3S   "
        strSQL = strSQL & " ,HUkin4    "
        strSQL = strSQL & " ,HUkin4S   "
        strSQL = strSQL & " ,HUkin5    "
        strSQL = strSQL & " ,HUkin5S   "
        strSQL = strSQL & " ,HUkin6    "
        strSQL = strSQL & " ,HUkin6S   "
        strSQL = strSQL & " ,HUkin7    "
        strSQL = strSQL & " ,HUkin7S   "
        strSQL = strSQL & " ,HUkin8    "
        strSQL = strSQL & " ,HUkin8S   "
        strSQL = strSQL & " ,HUkin9    "
        strSQL = strSQL & " ,HUkin9S   "
        strSQL = strSQL & " ,HUkin10   "
        strSQL = strSQL & " ,HUkin10S  "
        strSQL = strSQL & " ,HTDATE "
        strSQL = strSQL & " ,SMDATE "
        strSQL = strSQL & " ,MEMO "
        strSQL = strSQL & " ,NBRITU "
        strSQL = strSQL & " ,HMINSUU "
        strSQL = strSQL & " ,HMAXSUU "
        strSQL = strSQL & " ,GAZOU "
        strSQL = strSQL & " ,HINBAN_N "
        strSQL = strSQL & " ,COLOR_N "
        strSQL = strSQL & " ,HKOSU "
        strSQL = strSQL & " ,HCDATE "
        strSQL = strSQL & " ,BHDATE "
        strSQL = strSQL & " ,MENKUBN "
        strSQL = strSQL & " ,FPOINT "
        strSQL = strSQL & " ,TAXNO_D "
        strSQL = strSQL & " ,TAXNO "
        strSQL = strSQL & " ,TAXNO2 "
        strSQL = strSQL & " ,UKINS_K2 "
        strSQL = strSQL & " ,UKIN_K2 "
        strSQL = strSQL & " ,UKINS1_K2 "
        strSQL = strSQL & " ,UKIN1_K2 "
        strSQL = strSQL & " ,UKINS2_K2 "
        strSQL = strSQL & " ,UKIN2_K2 "
        ' These seven PR_ columns have no counterpart in SYOHN. The SELECT fills them with a
        ' sequence value and the archive fields instead of copying them from the source row.
        strSQL = strSQL & " ,PR_SEQ "
        strSQL = strSQL & " ,PR_MODE "
        strSQL = strSQL & " ,PR_DATE "
        strSQL = strSQL & " ,PR_TIME "
        strSQL = strSQL & " ,PR_TNMTNO "
        strSQL = strSQL & " ,PR_TANTO "
        strSQL = strSQL & " ,PR_PGMID "
        strSQL = strSQL & " ) "
        ' The source is the live SYOHN row. If the WHERE clause matches nothing, the statement
        ' inserts zero rows and does not raise an error. Whether zero rows counts as failure
        ' depends on FncSQL_write_Exec_No.
        strSQL = strSQL & " SELECT  "
        strSQL = strSQL & "  KAISYA  "
        strSQL = strSQL & " ,TENPO   "
        strSQL = strSQL & " ,CD      "
        strSQL = strSQL & " ,SCD     "
        strSQL = strSQL & " ,NM      "
        strSQL = strSQL & " ,KANA    "
        strSQL = strSQL & " ,KIKAKU  "
        strSQL = strSQL & " ,BUMON   "
        strSQL = strSQL & " ,MAKER   "
        strSQL = strSQL & " ,CLASS   "
        strSQL = strSQL & " ,REPOT   "
        strSQL = strSQL & " ,HINBAN  "
        strSQL = strSQL & " ,COLOR   "
        strSQL = strSQL & " ,SSIZE   "
        strSQL = strSQL & " ,URITAX  "
        strSQL = strSQL & " ,SIRTAX  "
        strSQL = strSQL & " ,ITAK    "
        strSQL = strSQL & " ,SETKUB  "
        strSQL = strSQL & " ,NKUBN1  "
        strSQL = strSQL & " ,NKUBN2  "
        strSQL = strSQL & " ,PBAISU  "
        strSQL = strSQL & " ,MIX     "
        strSQL = strSQL & " ,TANABAN "
        strSQL = strSQL & " ,TANTO   "
        strSQL = strSQL & " ,SYUKYU  "
        strSQL = strSQL & " ,DOSUU   "
        strSQL = strSQL & " ,YOURYOU "
        strSQL = strSQL & " ,IRISUU  "
        strSQL = strSQL & " ,TANI    "
        strSQL = strSQL & " ,TEIKA   "
        strSQL = strSQL & " ,IDKIN   "
        strSQL = strSQL & " ,SIIRE   "
        strSQL = strSQL & " ,UKINS   "
        strSQL = strSQL & " ,UKIN    "
        strSQL = strSQL & " ,DKINS   "
        strSQL = strSQL & " ,DKIN    "
        strSQL = strSQL & " ,TUKINS  "
        strSQL = strSQL & " ,TUKIN   "
        strSQL = strSQL & " ,TDKINS  "
        strSQL = strSQL & " ,TDKIN   "
        strSQL = strSQL & " ,SIIRE1  "
        strSQL = strSQL & " ,UKINS1  "
        strSQL = strSQL & " ,UKIN1   "
        strSQL = strSQL & " ,DKINS1  "
        strSQL = strSQL & " ,DKIN1   "
        strSQL = strSQL & " ,SIIRE2  "
        strSQL = strSQL & " ,UKINS2  "
        strSQL = strSQL & " ,UKIN2   "
        strSQL = strSQL & " ,DKINS2  "
        strSQL = strSQL & " ,DKIN2   "
        strSQL = strSQL & " ,KUKIN1  "
        strSQL = strSQL & " ,KUKIN2  "
        strSQL = strSQL & " ,KUKIN3  "
        strSQL = strSQL & " ,UDATE   "
        strSQL = strSQL & " ,SETDATE "
        strSQL = strSQL & " ,HENDATE "
        strSQL = strSQL & " ,DELDATE "
        strSQL = strSQL & " ,KOSDATE "
        strSQL = strSQL & " ,KOSTIME "
        strSQL = strSQL & " ,TNMTNO  "
        strSQL = strSQL & " ,PGMID   "
        strSQL = strSQL & " ,SSDATE  "
        strSQL = strSQL & " ,ESDATE  "
        strSQL = strSQL & " ,COLONO  "
        strSQL = strSQL & " ,SIZENO  "
        strSQL = strSQL & " ,KISETU  "
        strSQL = strSQL & " ,GENKA   "
        strSQL = strSQL & " ,PRES    "
        strSQL = strSQL & " ,KIKAKCD1"
        strSQL = strSQL & " ,KIKAKCD2"
        strSQL = strSQL & " ,KIKAKCD3"
        strSQL = strSQL & " ,KIKAKCD4"
        strSQL = strSQL & " ,KIKAKCD5"
        strSQL = strSQL & " ,KIKAKCD6"
        strSQL = strSQL & " ,HINKUBN1"
        strSQL = strSQL & " ,HINKUBN2"
        strSQL = strSQL & " ,ZKOSU   "
        strSQL = strSQL & " ,ZDKEI   "
        strSQL = strSQL & " ,ZUKEI   "
        strSQL = strSQL & " ,OPEN1   "
        strSQL = strSQL & " ,KINKYU "
        strSQL = strSQL & " ,KDATE "
        strSQL = strSQL & " ,HUkin1    "
        strSQL = strSQL & " ,HUkin1S   "
        strSQL = strSQL & " ,HUkin2    "
        strSQL = strSQL & " ,HUkin2S   "
        strSQL = strSQL & " ,HUkin3    "
        strSQL = strSQL & " ,HUkin3S   "
        strSQL = strSQL & " ,HUkin4    "
        strSQL = strSQL & " ,HUkin4S   "
        strSQL = strSQL & " ,HUkin5    "
        strSQL = strSQL & " ,HUkin5S   "
        strSQL = strSQL & " ,HUkin6    "
        strSQL = strSQL & " ,HUkin6S   "
        strSQL = strSQL & " ,HUkin7    "
        strSQL = strSQL & " ,HUkin7S   "
        strSQL = strSQL & " ,HUkin8    "
        strSQL = strSQL & " ,HUkin8S   "
        strSQL = strSQL & " ,HUkin9    "
        strSQL = strSQL & " ,HUkin9S   "
        strSQL = strSQL & " ,HUkin10   "
        strSQL = strSQL & " ,HUkin10S  "
        strSQL = strSQL & " ,HTDATE "
        strSQL = strSQL & " ,SMDATE "
        strSQL = strSQL & " ,MEMO "
        strSQL = strSQL & " ,NBRITU "
        strSQL = strSQL & " ,HMINSUU "
        strSQL = strSQL & " ,HMAXSUU "
        strSQL = strSQL & " ,GAZOU "
        strSQL = strSQL & " ,HINBAN_N "
        strSQL = strSQL & " ,COLOR_N "
        strSQL = strSQL & " ,HKOSU "
        strSQL = strSQL & " ,HCDATE "
        strSQL = strSQL & " ,BHDATE "
        strSQL = strSQL & " ,MENKUBN "
        strSQL = strSQL & " ,FPOINT "
        strSQL = strSQL & " ,TAXNO_D "
        strSQL = strSQL & " ,TAXNO "
        strSQL = strSQL & " ,TAXNO2 "
        strSQL = strSQL & " ,UKINS_K2 "
        strSQL = strSQL & " ,UKIN_K2 "
        strSQL = strSQL & " ,UKINS1_K2 "
        strSQL = strSQL & " ,UKIN1_K2 "
        strSQL = strSQL & " ,UKINS2_K2 "
        strSQL = strSQL & " ,UKIN2_K2 "
        ' nextval is evaluated for each inserted row, so each archived copy gets its own PR_SEQ
        ' value.
        strSQL = strSQL & " ,SYOHNSEQ_888.nextval "
        ' The numeric archive fields are concatenated into the text as literals, not bound as
        ' parameters. For example, mintPR_MODE = 3 appends " ,3". A change to any of these values
        ' changes the SQL text itself.
        strSQL = strSQL & " ," & mintPR_MODE 'PR_MODE
        strSQL = strSQL & " ," & mintPR_DATE 'PR_DATE
        strSQL = strSQL & " ," & mintPR_TIME 'PR_TIME
        strSQL = strSQL & " ," & mintPR_TNMTNO 'PR_TNMTNO
        strSQL = strSQL & " ," & mlngPR_TANTO 'PR_TANTO
        ' The program id is put inside single quotes, and each embedded quote is doubled. For
        ' example, ab'c becomes 'ab''c', so the quote stays part of the string literal.
        strSQL = strSQL & " ,'" & Replace(mstrPR_PGMID, "'", "''") & "'"

        ' This WHERE clause is the same as the one in FncSyohn_Delete配列. With the same field
        ' values, the delete removes exactly the rows copied here.
        strSQL = strSQL & " FROM SYOHN "
        strSQL = strSQL & " WHERE"
        strSQL = strSQL & "     KAISYA= :KAISYA "
        strSQL = strSQL & " AND TENPO= :TENPO "
        strSQL = strSQL & " AND CD= :JAN "

        'INPARAMの設定
        pc_Kaisya = New OracleParameter("KAISYA", OracleDbType.Int32)
        pc_Tenpo = New OracleParameter("TENPO", OracleDbType.Int32)
        ' CD is bound as Int64 to match the Long field mlngCD. A code longer than Int32 allows
        ' still binds without overflow. Company and store fit in Int32.
        pc_Jan = New OracleParameter("JAN", OracleDbType.Int64)

        pc_Kaisya.Direction = ParameterDirection.Input
        pc_Tenpo.Direction = ParameterDirection.Input
        pc_Jan.Direction = ParameterDirection.Input

        ' The values are read from the class fields at call time, so the caller must set
        ' mintKAISYA, mintTENPO and mlngCD before calling.
        pc_Kaisya.Value = mintKAISYA
        pc_Tenpo.Value = mintTENPO
        pc_Jan.Value = mlngCD

        'パラメータバインド
        With cmdSYOHN
            ' ODP.NET binds parameters by position unless BindByName is set, and it is not set
            ' here. The add order KAISYA, TENPO, JAN therefore has to match the order of :KAISYA,
            ' :TENPO, :JAN in the SQL text. Swapping either one would compare the wrong value
            ' against a column.
            .Parameters.Add(pc_Kaisya)
            .Parameters.Add(pc_Tenpo)
            .Parameters.Add(pc_Jan)
        End With

        'SQL実行
        bolRet = FncSQL_write_Exec_No(cmdSYOHN, strSQL)

        ' Only the local reference is dropped here, after bolRet already holds the result.
        cmdSYOHN = Nothing

        ' True or False comes straight from FncSQL_write_Exec_No.
        Return bolRet

    End Function

    '----------------------------------------------------------------------
    'FncSyohn_Delete配列
    '
    '   戻り値  true      :   成功（書き込み可能）
    '           false      :   失敗
    '----------------------------------------------------------------------
    Public Function FncSyohn_Delete配列() As Boolean
        ' The parameters are built the same way as in FncSyohnPR_InsertSelect配列, with the same
        ' names, types and field sources.
        Dim pc_Kaisya As OracleParameter
        Dim pc_Tenpo As OracleParameter
        Dim pc_Jan As OracleParameter

        Dim cmdSYOHN As OracleCommand
        cmdSYOHN = New OracleCommand
        Dim strSQL As String

        Dim bolRet As Boolean
        bolRet = True

        strSQL = ""
        ' This removes every SYOHN row that matches all three keys. If no row matches, nothing is
        ' deleted, and the return value then depends only on FncSQL_write_Exec_No. The rows
        ' deleted here are the ones the insert copies into SYOHNPR.
        strSQL = strSQL & "DELETE FROM SYOHN "
        strSQL = strSQL & " WHERE"
        strSQL = strSQL & "     KAISYA= :KAISYA "
        strSQL = strSQL & " AND TENPO= :TENPO "
        strSQL = strSQL & " AND CD= :JAN "

        'INPARAMの設定
        pc_Kaisya = New OracleParameter("KAISYA", OracleDbType.Int32)
        pc_Tenpo = New OracleParameter("TENPO", OracleDbType.Int32)
        ' CD is again Int64 against mlngCD, so both functions find the same rows for the same
        ' field values.
        pc_Jan = New OracleParameter("JAN", OracleDbType.Int64)

        pc_Kaisya.Direction = ParameterDirection.Input
        pc_Tenpo.Direction = ParameterDirection.Input
        pc_Jan.Direction = ParameterDirection.Input

        ' These are the same fields the insert reads. Changing them between the two calls would
        ' archive one row and delete a different one.
        pc_Kaisya.Value = mintKAISYA
        pc_Tenpo.Value = mintTENPO
        pc_Jan.Value = mlngCD

        'パラメータバインド
        With cmdSYOHN
            ' As in the insert, binding is by position, so this add order must stay KAISYA, TENPO,
            ' JAN to match the placeholders.
            .Parameters.Add(pc_Kaisya)
            .Parameters.Add(pc_Tenpo)
            .Parameters.Add(pc_Jan)
        End With

        'SQL実行
        bolRet = FncSQL_write_Exec_No(cmdSYOHN, strSQL)

        ' The local reference is released only after execution, once the result is stored in
        ' bolRet.
        cmdSYOHN = Nothing

        ' The caller gets the Boolean from FncSQL_write_Exec_No unchanged.
        Return bolRet
    End Function

End Class
