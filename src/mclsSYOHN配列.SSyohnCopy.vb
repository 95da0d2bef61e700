Imports Oracle.DataAccess.Client
Partial Public Class mclsSYOHN配列

    ''' <summary>
    ''' SSyohn_InsertSelect配列--->店違い対応_130426
    ''' 商品マスタ取込処理_商品マスタ更新処理SSYOHNテーブル追加SELECT
    ''' 条件
    '''    KAISYA= :KAISYA 
    ''' AND TENPO= :TENPO 
    ''' AND CD= :JAN 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Function FncSSyohn_InsertSelect配列() As Boolean

        ' This True is always replaced by the result of FncSQL_write_Exec_No below.
        FncSSyohn_InsertSelect配列 = True

        Dim objOraParaKAISYA As OracleParameter
        Dim objOraParaTENPO As OracleParameter
        Dim objOraParaCD As OracleParameter
        ' The command is given only its parameters here; the SQL text travels to
        ' FncSQL_write_Exec_No as a separate argument. No connection, CommandText or bind count is
        ' set in this method, so whatever the helper needs beyond that it supplies itself.
        Dim objOraCmd As New OracleCommand
        Dim strSQL As String

        strSQL = ""
        ' The INSERT column list and the SELECT list are matched by position, not by name. A
        ' column added here must go at the same place in the SELECT list, and in both copies in
        ' FncSSyohn_InsertSelect配列_Ten0.
        strSQL += "INSERT INTO SSYOHN ("
        ' The key columns company, store and code are copied unchanged from SYOHN, so each history
        ' row in SSYOHN carries the same key as the row it was taken from.
        strSQL += "  KAISYA  "
        strSQL += " ,TENPO   "
        strSQL += " ,CD      "
        strSQL += " ,SCD     "
        strSQL += " ,NM      "
        strSQL += " ,KANA    "
        strSQL += " ,KIKAKU  "
        strSQL += " ,BUMON   "
        strSQL += " ,MAKER   "
        strSQL += " ,CLASS   "
        strSQL += " ,REPOT   "
        strSQL += " ,HINBAN  "
        strSQL += " ,COLOR   "
        strSQL += " ,SSIZE   "
        strSQL += " ,URITAX  "
        strSQL += " ,SIRTAX  "
        strSQL += " ,ITAK    "
        strSQL += " ,SETKUB  "
        strSQL += " ,NKUBN1  "
        strSQL += " ,NKUBN2  "
        strSQL += " ,PBAISU  "
        strSQL += " ,MIX     "
        strSQL += " ,TANABAN "
        strSQL += " ,TANTO   "
        strSQL += " ,SYUKYU  "
        strSQL += " ,DOSUU   "
        strSQL += " ,YOURYOU "
        strSQL += " ,IRISUU  "
        strSQL += " ,TANI    "
        strSQL += " ,TEIKA   "
        strSQL += " ,IDKIN   "
        strSQL += " ,SIIRE   "
        strSQL += " ,UKINS   "
        strSQL += " ,UKIN    "
        strSQL += " ,DKINS   "
        strSQL += " ,DKIN    "
        strSQL += " ,TUKINS  "
        strSQL += " ,TUKIN   "
        strSQL += " ,TDKINS  "
        strSQL += " ,TDKIN   "
        strSQL += " ,SIIRE1  "
        strSQL += " ,UKINS1  "
        strSQL += " ,UKIN1   "
        strSQL += " ,DKINS1  "
        strSQL += " ,DKIN1   "
        strSQL += " ,SIIRE2  "
        strSQL += " ,UKINS2  "
        strSQL += " ,UKIN2   "
        strSQL += " ,DKINS2  "
        strSQL += " ,DKIN2   "
        strSQL += " ,KUKIN1  "
        strSQL += " ,KUKIN2  "
        strSQL += " ,KUKIN3  "
        strSQL += " ,UDATE   "
        ' Here the stamp columns SETDATE to PGMID come straight after UDATE, earlier than where
        ' their arrays sit in SubSyohn配列_Preserve. Only the order inside this statement matters,
        ' because the INSERT and SELECT lists pair up by position and the arrays are not involved
        ' in the copy.
        strSQL += " ,SETDATE "
        strSQL += " ,HENDATE "
        strSQL += " ,DELDATE "
        strSQL += " ,KOSDATE "
        strSQL += " ,KOSTIME "
        strSQL += " ,TNMTNO  "
        strSQL += " ,PGMID   "
        ' SSDATE and ESDATE follow the stamp block in both lists. Moving one of them in only one
        ' list would shift every later value into the wrong column, or raise a type error where
        ' the column types differ.
        strSQL += " ,SSDATE  "
        strSQL += " ,ESDATE  "
        strSQL += " ,COLONO  "
        strSQL += " ,SIZENO  "
        strSQL += " ,KISETU  "
        strSQL += " ,GENKA   "
        strSQL += " ,PRES    "
        strSQL += " ,KIKAKCD1"
        strSQL += " ,KIKAKCD2"
        strSQL += " ,KIKAKCD3"
        strSQL += " ,KIKAKCD4"
        strSQL += " ,KIKAKCD5"
        strSQL += " ,KIKAKCD6"
        strSQL += " ,HINKUBN1"
        strSQL += " ,HINKUBN2"
        strSQL += " ,ZKOSU   "
        strSQL += " ,ZDKEI   "
        strSQL += " ,ZUKEI   "
        strSQL += " ,OPEN1   "
        strSQL += " ,KINKYU "
        strSQL += " ,KDATE "
        ' The ten HUkin columns come in pairs, each plain one followed by its S partner. The pairs
        ' must stay in the same order in the SELECT list, or one pair's amounts would be stored
        ' under another.
        strSQL += " ,HUkin1    "
        strSQL += " ,HUkin1S   "
        strSQL += " ,HUkin2    "
        strSQL += " ,HUkin2S   "
        strSQL += " ,HUkin3    "
        strSQL += " ,HUkin3S   "
        strSQL += " ,HUkin4    "
        strSQL += " ,HUkin4S   "
        strSQL += " ,HUkin5    "
        strSQL += " ,HUkin5S   "
        strSQL += " ,HUkin6    "
        strSQL += " ,HUkin6S   "
        strSQL += " ,HUkin7    "
        strSQL += " ,HUkin7S   "
        strSQL += " ,HUkin8    "
        strSQL += " ,HUkin8S   "
        strSQL += " ,HUkin9    "
        strSQL += " ,HUkin9S   "
        strSQL += " ,HUkin10   "
        strSQL += " ,HUkin10S  "
        strSQL += " ,HTDATE "
        strSQL += " ,SMDATE "
        strSQL += " ,MEMO "
        strSQL += " ,NBRITU "
        strSQL += " ,HMINSUU "
        strSQL += " ,HMAXSUU "
        strSQL += " ,GAZOU "
        strSQL += " ,HINBAN_N "
        strSQL += " ,COLOR_N "
        strSQL += " ,HKOSU "
        '2015/08/25 start
        strSQL += " ,HCDATE "
        strSQL += " ,BHDATE "
        strSQL += " ,MENKUBN "
        '2015/08/25 End
        '2019/09/10 消費増税 ADD START
        strSQL += " ,FPOINT "
        strSQL += " ,TAXNO_D "
        strSQL += " ,TAXNO "
        strSQL += " ,TAXNO2 "
        '2019/09/10 消費増税 ADD END
        '2019/11/06 消費増税 ADD START
        strSQL += " ,UKINS_K2 "
        strSQL += " ,UKIN_K2 "
        strSQL += " ,UKINS1_K2 "
        strSQL += " ,UKIN1_K2 "
        strSQL += " ,UKINS2_K2 "
        strSQL += " ,UKIN2_K2 "
        '2019/11/06 消費増税 ADD END
        strSQL += " ,DELFLAG "
        ' The list is followed by a SELECT rather than VALUES. For each key triple the database
        ' inserts one SSYOHN row for every SYOHN row that matches the WHERE clause, which may be
        ' none.
        strSQL += " ) "
        ' Apart from the final literal, this list names the same columns as the INSERT list in the
        ' same order. Each history row is therefore a column-for-column snapshot of the SYOHN row
        ' as it stands when the statement runs.
        strSQL += " SELECT  "
        strSQL += "  KAISYA  "
        strSQL += " ,TENPO   "
        strSQL += " ,CD      "
        strSQL += " ,SCD     "
        strSQL += " ,NM      "
        strSQL += " ,KANA    "
        strSQL += " ,KIKAKU  "
        strSQL += " ,BUMON   "
        strSQL += " ,MAKER   "
        strSQL += " ,CLASS   "
        strSQL += " ,REPOT   "
        strSQL += " ,HINBAN  "
        strSQL += " ,COLOR   "
        strSQL += " ,SSIZE   "
        strSQL += " ,URITAX  "
        strSQL += " ,SIRTAX  "
        strSQL += " ,ITAK    "
        strSQL += " ,SETKUB  "
        strSQL += " ,NKUBN1  "
        strSQL += " ,NKUBN2  "
        strSQL += " ,PBAISU  "
        strSQL += " ,MIX     "
        strSQL += " ,TANABAN "
        strSQL += " ,TANTO   "
        strSQL += " ,SYUKYU  "
        strSQL += " ,DOSUU   "
        strSQL += " ,YOURYOU "
        strSQL += " ,IRISUU  "
        strSQL += " ,TANI    "
        strSQL += " ,TEIKA   "
        strSQL += " ,IDKIN   "
        strSQL += " ,SIIRE   "
        strSQL += " ,UKINS   "
        strSQL += " ,UKIN    "
        strSQL += " ,DKINS   "
        strSQL += " ,DKIN    "
        strSQL += " ,TUKINS  "
        strSQL += " ,TUKIN   "
        strSQL += " ,TDKINS  "
        strSQL += " ,TDKIN   "
        strSQL += " ,SIIRE1  "
        strSQL += " ,UKINS1  "
        strSQL += " ,UKIN1   "
        strSQL += " ,DKINS1  "
        strSQL += " ,DKIN1   "
        strSQL += " ,SIIRE2  "
        strSQL += " ,UKINS2  "
        strSQL += " ,UKIN2   "
        strSQL += " ,DKINS2  "
        strSQL += " ,DKIN2   "
        strSQL += " ,KUKIN1  "
        strSQL += " ,KUKIN2  "
        strSQL += " ,KUKIN3  "
        strSQL += " ,UDATE   "
        strSQL += " ,SETDATE "
        strSQL += " ,HENDATE "
        strSQL += " ,DELDATE "
        strSQL += " ,KOSDATE "
        strSQL += " ,KOSTIME "
        strSQL += " ,TNMTNO  "
        strSQL += " ,PGMID   "
        strSQL += " ,SSDATE  "
        strSQL += " ,ESDATE  "
        strSQL += " ,COLONO  "
        strSQL += " ,SIZENO  "
        strSQL += " ,KISETU  "
        strSQL += " ,GENKA   "
        strSQL += " ,PRES    "
        strSQL += " ,KIKAKCD1"
        strSQL += " ,KIKAKCD2"
        strSQL += " ,KIKAKCD3"
        strSQL += " ,KIKAKCD4"
        strSQL += " ,KIKAKCD5"
        strSQL += " ,KIKAKCD6"
        strSQL += " ,HINKUBN1"
        strSQL += " ,HINKUBN2"
        strSQL += " ,ZKOSU   "
        strSQL += " ,ZDKEI   "
        strSQL += " ,ZUKEI   "
        strSQL += " ,OPEN1   "
        strSQL += " ,KINKYU "
        strSQL += " ,KDATE "
        strSQL += " ,HUkin1    "
        strSQL += " ,HUkin1S   "
        strSQL += " ,HUkin2    "
        strSQL += " ,HUkin2S   "
        strSQL += " ,HUkin3    "
        strSQL += " ,HUkin3S   "
        strSQL += " ,HUkin4    "
        strSQL += " ,HUkin4S   "
        strSQL += " ,HUkin5    "
        strSQL += " ,HUkin5S   "
        strSQL += " ,HUkin6    "
        strSQL += " ,HUkin6S   "
        strSQL += " ,HUkin7    "
        strSQL += " ,HUkin7S   "
        strSQL += " ,HUkin8    "
        strSQL += " ,HUkin8S   "
        strSQL += " ,HUkin9    "
        strSQL += " ,HUkin9S   "
        strSQL += " ,HUkin10   "
        strSQL += " ,HUkin10S  "
        strSQL += " ,HTDATE "
        strSQL += " ,SMDATE "
        strSQL += " ,MEMO "
        strSQL += " ,NBRITU "
        strSQL += " ,HMINSUU "
        strSQL += " ,HMAXSUU "
        strSQL += " ,GAZOU "
        strSQL += " ,HINBAN_N "
        strSQL += " ,COLOR_N "
        strSQL += " ,HKOSU "
        '2015/08/25 start
        strSQL += " ,HCDATE "
        strSQL += " ,BHDATE "
        strSQL += " ,MENKUBN "
        '2015/08/25 End
        '2019/09/10 消費増税 ADD START
        strSQL += " ,FPOINT "
        strSQL += " ,TAXNO_D "
        strSQL += " ,TAXNO "
        strSQL += " ,TAXNO2 "
        '2019/09/10 消費増税 ADD END
        '2019/11/06 消費増税 ADD START
        strSQL += " ,UKINS_K2 "
        strSQL += " ,UKIN_K2 "
        strSQL += " ,UKINS1_K2 "
        strSQL += " ,UKIN1_K2 "
        strSQL += " ,UKINS2_K2 "
        strSQL += " ,UKIN2_K2 "
        '2019/11/06 消費増税 ADD END
        strSQL += " ,0       "
        ' SYOHN is the source and SSYOHN the target. If this copy runs after
        ' FncSyohn_UpDate_H1294MT on the same keys, the history row holds the new DELDATE and
        ' stamps. If it runs before, it holds the values that were there before the update.
        strSQL += " FROM SYOHN "
        strSQL += " WHERE"
        ' If an element has no matching SYOHN row, nothing is inserted for it and the statement
        ' raises no error. If the same key appears in two elements, the copy runs once for each.
        strSQL += "     KAISYA= :KAISYA "
        ' KAISYA, TENPO and JAN are all compared for equality, so a history row is written only
        ' for the exact company, store and code held in the same slot of the three arrays.
        strSQL += " AND TENPO= :TENPO "
        strSQL += " AND CD= :JAN "

        'パラメータ設定
        objOraParaKAISYA = New OracleParameter("KAISYA", OracleDbType.Int32)
        ' The name given to each parameter is for readability. With positional binding, the order
        ' of the Add calls below decides which placeholder receives which array.
        objOraParaTENPO = New OracleParameter("TENPO", OracleDbType.Int32)
        ' The CD key is bound under the name JAN. It is Int64 to match the Long array mlngCD.
        objOraParaCD = New OracleParameter("JAN", OracleDbType.Int64)

        ' Input is also the default direction; setting it here keeps all three parameters alike.
        objOraParaKAISYA.Direction = ParameterDirection.Input
        objOraParaTENPO.Direction = ParameterDirection.Input
        objOraParaCD.Direction = ParameterDirection.Input

        ' Each Value is a whole array rather than one number, so one execution covers all slots.
        ' Slot i of the three arrays forms one key. For example, mintKAISYA(1)=1, mintTENPO(1)=5
        ' and mlngCD(1)=123 copies the SYOHN row for company 1, store 5, code 123.
        ' SubSyohn配列_RedimSyohnH and SubSyohn配列_Preserve resize these three arrays together, which
        ' keeps their lengths equal.
        objOraParaKAISYA.Value = mintKAISYA
        objOraParaTENPO.Value = mintTENPO
        objOraParaCD.Value = mlngCD
        ' ODP.NET binds by position by default, so parameters are added in the order their
        ' placeholders first appear: KAISYA, TENPO, JAN.
        With objOraCmd
            .Parameters.Add(objOraParaKAISYA)
            .Parameters.Add(objOraParaTENPO)
            .Parameters.Add(objOraParaCD)
        End With
        ' The command and the finished SQL text go to FncSQL_write_Exec_No in one call, and its
        ' Boolean becomes this function's result unchanged.
        FncSSyohn_InsertSelect配列 = FncSQL_write_Exec_No(objOraCmd, strSQL)
        ' Only the local reference is cleared here; the parameters added above are not kept for a
        ' later call, since each call builds a new command.
        objOraCmd = Nothing
    End Function

    ''' <summary>
    ''' SSyohn_InsertSelect配列---0版用--->RECORD+1化対応_200108
    ''' 商品マスタ取込処理_商品マスタ更新処理SSYOHNテーブル追加SELECT
    ''' 条件
    '''    KAISYA= :KAISYA 
    ''' AND TENPO= 0 
    ''' AND CD= :JAN 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Function FncSSyohn_InsertSelect配列_Ten0() As Boolean

        ' This copies the store 0 record of each item and writes the caller's store number into
        ' the history row.
        FncSSyohn_InsertSelect配列_Ten0 = True

        ' For each slot, this reads the store 0 row of the item and writes it to SSYOHN under the
        ' slot's store. For example, mintKAISYA(0)=1, mintTENPO(0)=5 and mlngCD(0)=123 copy SYOHN
        ' row (1, 0, 123) as SSYOHN row (1, 5, 123). If store 0 has no row for that item, nothing
        ' is written for the slot, even when the store 5 row exists.
        Dim objOraParaKAISYA As OracleParameter
        Dim objOraParaTENPO As OracleParameter
        Dim objOraParaCD As OracleParameter
        Dim objOraCmd As New OracleCommand
        Dim strSQL As String

        strSQL = ""
        ' The column list must stay identical to FncSSyohn_InsertSelect配列. Only the TENPO value in
        ' the SELECT list and the WHERE clause differ.
        strSQL += "INSERT INTO SSYOHN ("
        ' In this statement only KAISYA and CD are taken from the source row. TENPO is filled from
        ' the parameter, so the target columns keep the same order as in FncSSyohn_InsertSelect配列.
        strSQL += "  KAISYA  "
        strSQL += " ,TENPO   "
        strSQL += " ,CD      "
        strSQL += " ,SCD     "
        strSQL += " ,NM      "
        strSQL += " ,KANA    "
        strSQL += " ,KIKAKU  "
        strSQL += " ,BUMON   "
        strSQL += " ,MAKER   "
        strSQL += " ,CLASS   "
        strSQL += " ,REPOT   "
        strSQL += " ,HINBAN  "
        strSQL += " ,COLOR   "
        strSQL += " ,SSIZE   "
        strSQL += " ,URITAX  "
        strSQL += " ,SIRTAX  "
        strSQL += " ,ITAK    "
        strSQL += " ,SETKUB  "
        strSQL += " ,NKUBN1  "
        strSQL += " ,NKUBN2  "
        strSQL += " ,PBAISU  "
        strSQL += " ,MIX     "
        strSQL += " ,TANABAN "
        strSQL += " ,TANTO   "
        strSQL += " ,SYUKYU  "
        strSQL += " ,DOSUU   "
        strSQL += " ,YOURYOU "
        strSQL += " ,IRISUU  "
        strSQL += " ,TANI    "
        strSQL += " ,TEIKA   "
        strSQL += " ,IDKIN   "
        strSQL += " ,SIIRE   "
        strSQL += " ,UKINS   "
        strSQL += " ,UKIN    "
        strSQL += " ,DKINS   "
        strSQL += " ,DKIN    "
        strSQL += " ,TUKINS  "
        strSQL += " ,TUKIN   "
        strSQL += " ,TDKINS  "
        strSQL += " ,TDKIN   "
        strSQL += " ,SIIRE1  "
        strSQL += " ,UKINS1  "
        strSQL += " ,UKIN1   "
        strSQL += " ,DKINS1  "
        strSQL += " ,DKIN1   "
        strSQL += " ,SIIRE2  "
        strSQL += " ,UKINS2  "
        strSQL += " ,UKIN2   "
        strSQL += " ,DKINS2  "
        strSQL += " ,DKIN2   "
        strSQL += " ,KUKIN1  "
        strSQL += " ,KUKIN2  "
        strSQL += " ,KUKIN3  "
        strSQL += " ,UDATE   "
        ' The stamp columns and DELDATE are copied from the store 0 row, so the history row shows
        ' store 0's dates and program id, not values of the target store.
        strSQL += " ,SETDATE "
        strSQL += " ,HENDATE "
        strSQL += " ,DELDATE "
        strSQL += " ,KOSDATE "
        strSQL += " ,KOSTIME "
        strSQL += " ,TNMTNO  "
        strSQL += " ,PGMID   "
        strSQL += " ,SSDATE  "
        strSQL += " ,ESDATE  "
        strSQL += " ,COLONO  "
        strSQL += " ,SIZENO  "
        strSQL += " ,KISETU  "
        strSQL += " ,GENKA   "
        strSQL += " ,PRES    "
        strSQL += " ,KIKAKCD1"
        strSQL += " ,KIKAKCD2"
        strSQL += " ,KIKAKCD3"
        strSQL += " ,KIKAKCD4"
        strSQL += " ,KIKAKCD5"
        strSQL += " ,KIKAKCD6"
        strSQL += " ,HINKUBN1"
        strSQL += " ,HINKUBN2"
        strSQL += " ,ZKOSU   "
        strSQL += " ,ZDKEI   "
        strSQL += " ,ZUKEI   "
        strSQL += " ,OPEN1   "
        strSQL += " ,KINKYU "
        strSQL += " ,KDATE "
        strSQL += " ,HUkin1    "
        strSQL += " ,HUkin1S   "
        strSQL += " ,HUkin2    "
        strSQL += " ,HUkin2S   "
        strSQL += " ,HUkin3    "
        strSQL += " ,HUkin3S   "
        strSQL += " ,HUkin4    "
        strSQL += " ,HUkin4S   "
        strSQL += " ,HUkin5    "
        strSQL += " ,HUkin5S   "
        strSQL += " ,HUkin6    "
        strSQL += " ,HUkin6S   "
        strSQL += " ,HUkin7    "
        strSQL += " ,HUkin7S   "
        strSQL += " ,HUkin8    "
        strSQL += " ,HUkin8S   "
        strSQL += " ,HUkin9    "
        strSQL += " ,HUkin9S   "
        strSQL += " ,HUkin10   "
        strSQL += " ,HUkin10S  "
        strSQL += " ,HTDATE "
        strSQL += " ,SMDATE "
        strSQL += " ,MEMO "
        strSQL += " ,NBRITU "
        strSQL += " ,HMINSUU "
        strSQL += " ,HMAXSUU "
        strSQL += " ,GAZOU "
        strSQL += " ,HINBAN_N "
        strSQL += " ,COLOR_N "
        strSQL += " ,HKOSU "
        '2015/08/25 start
        strSQL += " ,HCDATE "
        strSQL += " ,BHDATE "
        strSQL += " ,MENKUBN "
        '2015/08/25 End
        '2019/09/10 消費増税 ADD START
        strSQL += " ,FPOINT "
        strSQL += " ,TAXNO_D "
        strSQL += " ,TAXNO "
        strSQL += " ,TAXNO2 "
        '2019/09/10 消費増税 ADD END
        '2019/11/06 消費増税 ADD START
        strSQL += " ,UKINS_K2 "
        strSQL += " ,UKIN_K2 "
        strSQL += " ,UKINS1_K2 "
        strSQL += " ,UKIN1_K2 "
        strSQL += " ,UKINS2_K2 "
        strSQL += " ,UKIN2_K2 "
        '2019/11/06 消費増税 ADD END
        strSQL += " ,DELFLAG "
        strSQL += " ) "
        strSQL += " SELECT  "
        strSQL += "  KAISYA  "
        ' :TENPO puts the requested store into the new row in place of the source row's 0. It is
        ' the first placeholder in the whole statement.
        strSQL += " ,:TENPO  "
        ' From here on every value comes from the store 0 row. CD equals the bound JAN value,
        ' because the WHERE clause requires it.
        strSQL += " ,CD      "
        strSQL += " ,SCD     "
        strSQL += " ,NM      "
        strSQL += " ,KANA    "
        strSQL += " ,KIKAKU  "
        strSQL += " ,BUMON   "
        strSQL += " ,MAKER   "
        strSQL += " ,CLASS   "
        strSQL += " ,REPOT   "
        strSQL += " ,HINBAN  "
        strSQL += " ,COLOR   "
        strSQL += " ,SSIZE   "
        strSQL += " ,URITAX  "
        strSQL += " ,SIRTAX  "
        strSQL += " ,ITAK    "
        strSQL += " ,SETKUB  "
        strSQL += " ,NKUBN1  "
        strSQL += " ,NKUBN2  "
        strSQL += " ,PBAISU  "
        strSQL += " ,MIX     "
        strSQL += " ,TANABAN "
        strSQL += " ,TANTO   "
        strSQL += " ,SYUKYU  "
        strSQL += " ,DOSUU   "
        strSQL += " ,YOURYOU "
        strSQL += " ,IRISUU  "
        strSQL += " ,TANI    "
        strSQL += " ,TEIKA   "
        strSQL += " ,IDKIN   "
        strSQL += " ,SIIRE   "
        strSQL += " ,UKINS   "
        strSQL += " ,UKIN    "
        strSQL += " ,DKINS   "
        strSQL += " ,DKIN    "
        strSQL += " ,TUKINS  "
        strSQL += " ,TUKIN   "
        strSQL += " ,TDKINS  "
        strSQL += " ,TDKIN   "
        strSQL += " ,SIIRE1  "
        strSQL += " ,UKINS1  "
        strSQL += " ,UKIN1   "
        strSQL += " ,DKINS1  "
        strSQL += " ,DKIN1   "
        strSQL += " ,SIIRE2  "
        strSQL += " ,UKINS2  "
        strSQL += " ,UKIN2   "
        strSQL += " ,DKINS2  "
        strSQL += " ,DKIN2   "
        strSQL += " ,KUKIN1  "
        strSQL += " ,KUKIN2  "
        strSQL += " ,KUKIN3  "
        strSQL += " ,UDATE   "
        strSQL += " ,SETDATE "
        strSQL += " ,HENDATE "
        strSQL += " ,DELDATE "
        strSQL += " ,KOSDATE "
        strSQL += " ,KOSTIME "
        strSQL += " ,TNMTNO  "
        strSQL += " ,PGMID   "
        strSQL += " ,SSDATE  "
        strSQL += " ,ESDATE  "
        strSQL += " ,COLONO  "
        strSQL += " ,SIZENO  "
        strSQL += " ,KISETU  "
        strSQL += " ,GENKA   "
        strSQL += " ,PRES    "
        strSQL += " ,KIKAKCD1"
        strSQL += " ,KIKAKCD2"
        strSQL += " ,KIKAKCD3"
        strSQL += " ,KIKAKCD4"
        strSQL += " ,KIKAKCD5"
        strSQL += " ,KIKAKCD6"
        strSQL += " ,HINKUBN1"
        strSQL += " ,HINKUBN2"
        strSQL += " ,ZKOSU   "
        strSQL += " ,ZDKEI   "
        strSQL += " ,ZUKEI   "
        strSQL += " ,OPEN1   "
        strSQL += " ,KINKYU "
        strSQL += " ,KDATE "
        strSQL += " ,HUkin1    "
        strSQL += " ,HUkin1S   "
        strSQL += " ,HUkin2    "
        strSQL += " ,HUkin2S   "
        strSQL += " ,HUkin3    "
        strSQL += " ,HUkin3S   "
        strSQL += " ,HUkin4    "
        strSQL += " ,HUkin4S   "
        strSQL += " ,HUkin5    "
        strSQL += " ,HUkin5S   "
        strSQL += " ,HUkin6    "
        strSQL += " ,HUkin6S   "
        strSQL += " ,HUkin7    "
        strSQL += " ,HUkin7S   "
        strSQL += " ,HUkin8    "
        strSQL += " ,HUkin8S   "
        strSQL += " ,HUkin9    "
        strSQL += " ,HUkin9S   "
        strSQL += " ,HUkin10   "
        strSQL += " ,HUkin10S  "
        strSQL += " ,HTDATE "
        strSQL += " ,SMDATE "
        strSQL += " ,MEMO "
        strSQL += " ,NBRITU "
        strSQL += " ,HMINSUU "
        strSQL += " ,HMAXSUU "
        strSQL += " ,GAZOU "
        strSQL += " ,HINBAN_N "
        strSQL += " ,COLOR_N "
        strSQL += " ,HKOSU "
        '2015/08/25 start
        strSQL += " ,HCDATE "
        strSQL += " ,BHDATE "
        strSQL += " ,MENKUBN "
        '2015/08/25 End
        '2019/09/10 消費増税 ADD START
        strSQL += " ,FPOINT "
        strSQL += " ,TAXNO_D "
        strSQL += " ,TAXNO "
        strSQL += " ,TAXNO2 "
        '2019/09/10 消費増税 ADD END
        '2019/11/06 消費増税 ADD START
        strSQL += " ,UKINS_K2 "
        strSQL += " ,UKIN_K2 "
        strSQL += " ,UKINS1_K2 "
        strSQL += " ,UKIN1_K2 "
        strSQL += " ,UKINS2_K2 "
        strSQL += " ,UKIN2_K2 "
        '2019/11/06 消費増税 ADD END
        strSQL += " ,0       "
        ' SYOHN is read but not changed; only SSYOHN gains rows.
        strSQL += " FROM SYOHN "
        strSQL += " WHERE"
        ' Company and code are still matched per slot. Only the store condition is fixed, so slots
        ' whose company and code agree but whose stores differ all read the same store 0 row and
        ' write one history row for each store.
        strSQL += "     KAISYA= :KAISYA "
        ' The source store is the literal 0, so mintTENPO never filters here. It only sets the
        ' TENPO written to SSYOHN.
        strSQL += " AND TENPO = 0 "
        strSQL += " AND CD= :JAN "

        'パラメータ設定
        objOraParaKAISYA = New OracleParameter("KAISYA", OracleDbType.Int32)
        objOraParaTENPO = New OracleParameter("TENPO", OracleDbType.Int32)
        objOraParaCD = New OracleParameter("JAN", OracleDbType.Int64)

        objOraParaKAISYA.Direction = ParameterDirection.Input
        objOraParaTENPO.Direction = ParameterDirection.Input
        objOraParaCD.Direction = ParameterDirection.Input

        ' mintTENPO is bound here only to supply the value written into the TENPO column; it is
        ' never compared with SYOHN.TENPO.
        objOraParaKAISYA.Value = mintKAISYA
        objOraParaTENPO.Value = mintTENPO
        objOraParaCD.Value = mlngCD
        ' The order differs from the other methods because :TENPO appears in the SELECT list
        ' before :KAISYA and :JAN in the WHERE clause. With positional binding it must be added
        ' first. If it came second, the store numbers would be compared against KAISYA and the
        ' company numbers written as TENPO.
        With objOraCmd
            .Parameters.Add(objOraParaTENPO)    'INSERT文(最初)の:TENPO用
            .Parameters.Add(objOraParaKAISYA)
            .Parameters.Add(objOraParaCD)
        End With
        ' As in the other methods, the helper's Boolean is returned as it is.
        FncSSyohn_InsertSelect配列_Ten0 = FncSQL_write_Exec_No(objOraCmd, strSQL)
        objOraCmd = Nothing
    End Function

    ''' <summary>
    ''' SSyohn_Select配列--->店違い対応_130426
    ''' 商品マスタ取込処理_商品マスタ更新処理SSYOHNテーブル追加SELECT
    ''' 条件
    '''    KAISYA= :KAISYA 
    ''' AND TENPO= :TENPO 
    ''' AND CD= :JAN 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Function FncSSyohn_Select配列() As Boolean

        ' The statement reads the SYOHN rows for the key triples in the arrays. This function
        ' returns whatever Boolean FncSQL_Read_Exec_Table gives back.
        FncSSyohn_Select配列 = True

        Dim objOraParaKAISYA As OracleParameter
        Dim objOraParaTENPO As OracleParameter
        Dim objOraParaCD As OracleParameter
        Dim objOraCmd As New OracleCommand
        Dim strSQL As String

        strSQL = ""
        ' SELECT * returns every column of SYOHN, and there is no ORDER BY, so the order of the
        ' rows read is left to the database.
        strSQL += "SELECT *  FROM SYOHN "
        strSQL += " WHERE"
        strSQL += "     KAISYA= :KAISYA "
        strSQL += " AND TENPO= :TENPO "
        strSQL += " AND CD= :JAN "

        'パラメータ設定
        objOraParaKAISYA = New OracleParameter("KAISYA", OracleDbType.Int32)
        objOraParaTENPO = New OracleParameter("TENPO", OracleDbType.Int32)
        objOraParaCD = New OracleParameter("JAN", OracleDbType.Int64)

        objOraParaKAISYA.Direction = ParameterDirection.Input
        objOraParaTENPO.Direction = ParameterDirection.Input
        objOraParaCD.Direction = ParameterDirection.Input

        ' The same three key arrays as in the copy methods are bound, so slot i again names one
        ' company, store and code.
        objOraParaKAISYA.Value = mintKAISYA
        objOraParaTENPO.Value = mintTENPO
        objOraParaCD.Value = mlngCD
        ' The placeholders appear in the order KAISYA, TENPO, JAN, and the parameters are added in
        ' that order for positional binding.
        With objOraCmd
            .Parameters.Add(objOraParaKAISYA)
            .Parameters.Add(objOraParaTENPO)
            .Parameters.Add(objOraParaCD)
        End With
        ' The second argument is Nothing and a new DataTable is created inline for this call. The
        ' method itself keeps no reference to that table; only the Boolean result reaches the
        ' caller.
        FncSSyohn_Select配列 = FncSQL_Read_Exec_Table(objOraCmd, Nothing, strSQL, New DataTable)

        objOraCmd = Nothing
    End Function

    ''' <summary>
    ''' Syohn_UpDate_H1294MT--->店違い対応_130426
    ''' **UPDATEパターン１(H1294MT)**
    ''' 商品マスタ取込処理_商品マスタ更新処理SYOHNテーブルUPDATE
    ''' 条件
    '''    KAISYA= :KAISYA 
    ''' AND TENPO= :TENPO 
    ''' AND CD= :JAN 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Function FncSyohn_UpDate_H1294MT() As Boolean

        ' For each slot of the key arrays, this writes that slot's deletion date and stamps to the
        ' matching SYOHN row in one execution. The key arrays and the five value arrays are read
        ' slot by slot, so all eight need the same length.
        FncSyohn_UpDate_H1294MT = True

        Dim objOraParaKAISYA As OracleParameter
        Dim objOraParaCD As OracleParameter
        Dim objOraParaTENPO As OracleParameter
        Dim objOraParaDELDATE As OracleParameter
        Dim objOraParaKOSDATE As OracleParameter
        Dim objOraParaKOSTIME As OracleParameter
        Dim objOraParaTNMTNO As OracleParameter
        Dim objOraParaPGMID As OracleParameter
        Dim objOraCmd As New OracleCommand
        Dim strSQL As String

        strSQL = ""
        ' Only the deletion date and the stamp columns change. The key columns company, store and
        ' code are left as they are.
        strSQL += "UPDATE SYOHN SET"
        ' The stored DELDATE is exactly the slot's value. A slot added by SubSyohn配列_Preserve and
        ' never filled holds 0, so 0 is written.
        strSQL += " DELDATE= :DELDATE,"
        strSQL += " KOSDATE= :KOSDATE,"
        strSQL += " KOSTIME= :KOSTIME,"
        ' Each SET item but the last ends in a comma. A column added after PGMID needs a comma
        ' after :PGMID, and its parameter must be added at the matching place, before the WHERE
        ' parameters.
        strSQL += " TNMTNO= :TNMTNO, "
        strSQL += " PGMID= :PGMID "
        strSQL += " WHERE"
        ' Only the company, store and code of the slot select the row, so one slot can change
        ' every SYOHN row with that key, and slots repeating a key are applied one after another.
        strSQL += "     KAISYA= :KAISYA "
        strSQL += " AND TENPO= :TENPO "
        ' If an element matches no SYOHN row, that element updates nothing and the statement
        ' raises no error.
        strSQL += " AND CD= :JAN "

        'パラメータ設定
        objOraParaKAISYA = New OracleParameter("KAISYA", OracleDbType.Int32)
        objOraParaTENPO = New OracleParameter("TENPO", OracleDbType.Int32)
        objOraParaCD = New OracleParameter("JAN", OracleDbType.Int64)
        ' DELDATE, KOSDATE, KOSTIME and TNMTNO are Int32 to match their Integer arrays. PGMID is
        ' Varchar2 from the String array.
        objOraParaDELDATE = New OracleParameter("DELDATE", OracleDbType.Int32)
        objOraParaKOSDATE = New OracleParameter("KOSDATE", OracleDbType.Int32)
        objOraParaKOSTIME = New OracleParameter("KOSTIME", OracleDbType.Int32)
        objOraParaTNMTNO = New OracleParameter("TNMTNO", OracleDbType.Int32)
        objOraParaPGMID = New OracleParameter("PGMID", OracleDbType.Varchar2)

        ' All eight parameters are inputs; nothing is read back from the command.
        objOraParaKAISYA.Direction = ParameterDirection.Input
        objOraParaTENPO.Direction = ParameterDirection.Input
        objOraParaCD.Direction = ParameterDirection.Input
        objOraParaDELDATE.Direction = ParameterDirection.Input
        objOraParaKOSDATE.Direction = ParameterDirection.Input
        objOraParaKOSTIME.Direction = ParameterDirection.Input
        objOraParaTNMTNO.Direction = ParameterDirection.Input
        objOraParaPGMID.Direction = ParameterDirection.Input

        ' SubSyohn配列_RedimSyohnH and SubSyohn配列_ClearSyohnH resize the key arrays and the stamp
        ' arrays, but not mintDELDATE. Among the shown routines only SubSyohn配列_Preserve resizes
        ' all eight arrays bound here together.
        objOraParaKAISYA.Value = mintKAISYA
        objOraParaTENPO.Value = mintTENPO
        objOraParaCD.Value = mlngCD
        objOraParaDELDATE.Value = mintDELDATE
        objOraParaKOSDATE.Value = mintKOSDATE
        objOraParaKOSTIME.Value = mintKOSTIME
        objOraParaTNMTNO.Value = mintTNMTNO
        objOraParaPGMID.Value = mstrPGMID
        ' The SET placeholders come before the WHERE ones, so the five stamp parameters are added
        ' first, then KAISYA, TENPO and JAN. Element i of each stamp array goes to the item named
        ' by element i of the key arrays. For example, mintDELDATE(2) applies to the item with
        ' mintKAISYA(2), mintTENPO(2) and mlngCD(2).
        With objOraCmd
            .Parameters.Add(objOraParaDELDATE)
            .Parameters.Add(objOraParaKOSDATE)
            .Parameters.Add(objOraParaKOSTIME)
            .Parameters.Add(objOraParaTNMTNO)
            .Parameters.Add(objOraParaPGMID)
            .Parameters.Add(objOraParaKAISYA)
            .Parameters.Add(objOraParaTENPO)
            .Parameters.Add(objOraParaCD)
        End With
        ' The helper's Boolean is returned as this function's result.
        FncSyohn_UpDate_H1294MT = FncSQL_write_Exec_No(objOraCmd, strSQL)
        objOraCmd = Nothing
    End Function

End Class
