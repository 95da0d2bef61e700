' Copies and maintains single product rows in the Oracle tables SYOHN, SSYOHN and SYOHN_H through
' ODP.NET commands, keyed by the member fields mintKAISYA, mintTENPO and mlngCD. One method copies
' the matching SYOHN rows into SSYOHN with DELFLAG fixed at 3. Two others insert or update the
' SYOHN_H row from the remaining member fields. The fourth reads SYOHN_H store and code pairs that
' appear in TANAKAN for the global company, store and TNMTNO. The write methods read the member
' fields only when they bind parameters, so callers must fill those fields first. Every method
' builds its SQL as a string, passes it with its command to FncSQL_write_Exec_No or
' FncSQL_Read_Exec_Table, and returns that helper's Boolean as its own result.
Option Strict Off
Option Explicit On

Imports Oracle.DataAccess.Client

Partial Public Class mclsSYOHN配列

    '' 会社
    '' 店舗
    '' 棚卸Ｎｏ
    '' 会社
    '' 店舗
    '' ＪＡＮコード
    '' 日付
    '' 販売終了区分
    '' 廃止（完売）日付
    '' 廃止連絡日付

    '**********************************************************************************
    '*  処理名  　 : SELECT INSERT
    '*  関数名  　 : FncSSyohn_InsertSelect_H1294MT
    '*  構文 　 　 : FncSSyohn_InsertSelect_H1294MT()
    '*  機能説明　 : 
    '*  戻り値 　 : 0=False True
    '*  備考  　　 : なし
    '**********************************************************************************
    Public Function FncSSyohn_InsertSelect_H1294MT() As Boolean
        ' A new command is created on each call, so its parameter collection holds only the three
        ' key parameters of this statement and nothing from an earlier call.
        Dim cmdDB As New OracleCommand
        Dim strSQL__1 As String
        Dim bln As Boolean
        Dim objCDs As OracleParameter

        Dim objKAISYAs As OracleParameter
        Dim objTENPOs As OracleParameter

        '戻り値の初期化
        FncSSyohn_InsertSelect_H1294MT = True

        '***********************************************************
        'SQL設定
        '***********************************************************
        '商品マスタ
        strSQL__1 = ""
        strSQL__1 = ""
        ' INSERT ... SELECT pairs columns by position, not by name, so the insert list here and
        ' the select list below must name the same columns in the same order. A column added at a
        ' different position shifts every later value into the wrong column, and a column added to
        ' only one list makes the counts differ and the statement fail.
        strSQL__1 = strSQL__1 & "INSERT INTO SSYOHN ("
        strSQL__1 = strSQL__1 & "  KAISYA  "
        strSQL__1 = strSQL__1 & " ,TENPO   "
        strSQL__1 = strSQL__1 & " ,CD      "
        strSQL__1 = strSQL__1 & " ,SCD     "
        strSQL__1 = strSQL__1 & " ,NM      "
        strSQL__1 = strSQL__1 & " ,KANA    "
        strSQL__1 = strSQL__1 & " ,KIKAKU  "
        strSQL__1 = strSQL__1 & " ,BUMON   "
        strSQL__1 = strSQL__1 & " ,MAKER   "
        strSQL__1 = strSQL__1 & " ,CLASS   "
        strSQL__1 = strSQL__1 & " ,REPOT   "
        strSQL__1 = strSQL__1 & " ,HINBAN  "
        strSQL__1 = strSQL__1 & " ,COLOR   "
        strSQL__1 = strSQL__1 & " ,SSIZE   "
        strSQL__1 = strSQL__1 & " ,URITAX  "
        strSQL__1 = strSQL__1 & " ,SIRTAX  "
        strSQL__1 = strSQL__1 & " ,ITAK    "
        strSQL__1 = strSQL__1 & " ,SETKUB  "
        strSQL__1 = strSQL__1 & " ,NKUBN1  "
        strSQL__1 = strSQL__1 & " ,NKUBN2  "
        strSQL__1 = strSQL__1 & " ,PBAISU  "
        strSQL__1 = strSQL__1 & " ,MIX     "
        strSQL__1 = strSQL__1 & " ,TANABAN "
        strSQL__1 = strSQL__1 & " ,TANTO   "
        strSQL__1 = strSQL__1 & " ,SYUKYU  "
        strSQL__1 = strSQL__1 & " ,DOSUU   "
        strSQL__1 = strSQL__1 & " ,YOURYOU "
        strSQL__1 = strSQL__1 & " ,IRISUU  "
        strSQL__1 = strSQL__1 & " ,TANI    "
        strSQL__1 = strSQL__1 & " ,TEIKA   "
        strSQL__1 = strSQL__1 & " ,IDKIN   "
        strSQL__1 = strSQL__1 & " ,SIIRE   "
        strSQL__1 = strSQL__1 & " ,UKINS   "
        strSQL__1 = strSQL__1 & " ,UKIN    "
        strSQL__1 = strSQL__1 & " ,DKINS   "
        strSQL__1 = strSQL__1 & " ,DKIN    "
        strSQL__1 = strSQL__1 & " ,TUKINS  "
        strSQL__1 = strSQL__1 & " ,TUKIN   "
        strSQL__1 = strSQL__1 & " ,TDKINS  "
        strSQL__1 = strSQL__1 & " ,TDKIN   "
        strSQL__1 = strSQL__1 & " ,SIIRE1  "
        strSQL__1 = strSQL__1 & " ,UKINS1  "
        strSQL__1 = strSQL__1 & " ,UKIN1   "
        strSQL__1 = strSQL__1 & " ,DKINS1  "
        strSQL__1 = strSQL__1 & " ,DKIN1   "
        strSQL__1 = strSQL__1 & " ,SIIRE2  "
        strSQL__1 = strSQL__1 & " ,UKINS2  "
        strSQL__1 = strSQL__1 & " ,UKIN2   "
        strSQL__1 = strSQL__1 & " ,DKINS2  "
        strSQL__1 = strSQL__1 & " ,DKIN2   "
        strSQL__1 = strSQL__1 & " ,KUKIN1  "
        strSQL__1 = strSQL__1 & " ,KUKIN2  "
        strSQL__1 = strSQL__1 & " ,KUKIN3  "
        strSQL__1 = strSQL__1 & " ,UDATE   "
        strSQL__1 = strSQL__1 & " ,SETDATE "
        strSQL__1 = strSQL__1 & " ,HENDATE "
        strSQL__1 = strSQL__1 & " ,DELDATE "
        strSQL__1 = strSQL__1 & " ,KOSDATE "
        strSQL__1 = strSQL__1 & " ,KOSTIME "
        strSQL__1 = strSQL__1 & " ,TNMTNO  "
        strSQL__1 = strSQL__1 & " ,PGMID   "
        strSQL__1 = strSQL__1 & " ,SSDATE  "
        strSQL__1 = strSQL__1 & " ,ESDATE  "
        strSQL__1 = strSQL__1 & " ,COLONO  "
        strSQL__1 = strSQL__1 & " ,SIZENO  "
        strSQL__1 = strSQL__1 & " ,KISETU  "
        strSQL__1 = strSQL__1 & " ,GENKA   "
        strSQL__1 = strSQL__1 & " ,PRES    "
        strSQL__1 = strSQL__1 & " ,KIKAKCD1"
        strSQL__1 = strSQL__1 & " ,KIKAKCD2"
        strSQL__1 = strSQL__1 & " ,KIKAKCD3"
        strSQL__1 = strSQL__1 & " ,KIKAKCD4"
        strSQL__1 = strSQL__1 & " ,KIKAKCD5"
        strSQL__1 = strSQL__1 & " ,KIKAKCD6"
        strSQL__1 = strSQL__1 & " ,HINKUBN1"
        strSQL__1 = strSQL__1 & " ,HINKUBN2"
        strSQL__1 = strSQL__1 & " ,ZKOSU   "
        strSQL__1 = strSQL__1 & " ,ZDKEI   "
        strSQL__1 = strSQL__1 & " ,ZUKEI   "
        strSQL__1 = strSQL__1 & " ,OPEN1   "
        '### 2014/07/03 STart
        strSQL__1 = strSQL__1 & " ,KINKYU "
        ' The columns from KINKYU onward follow the same rule as the ones above: each must appear
        ' at this same position in the select list further down.
        strSQL__1 = strSQL__1 & " ,KDATE "
        strSQL__1 = strSQL__1 & " ,HUkin1    "
        strSQL__1 = strSQL__1 & " ,HUkin1S   "
        strSQL__1 = strSQL__1 & " ,HUkin2    "
        strSQL__1 = strSQL__1 & " ,HUkin2S   "
        strSQL__1 = strSQL__1 & " ,HUkin3    "
        strSQL__1 = strSQL__1 & " ,HUkin3S   "
        strSQL__1 = strSQL__1 & " ,HUkin4    "
        strSQL__1 = strSQL__1 & " ,HUkin4S   "
        strSQL__1 = strSQL__1 & " ,HUkin5    "
        strSQL__1 = strSQL__1 & " ,HUkin5S   "
        strSQL__1 = strSQL__1 & " ,HUkin6    "
        strSQL__1 = strSQL__1 & " ,HUkin6S   "
        strSQL__1 = strSQL__1 & " ,HUkin7    "
        strSQL__1 = strSQL__1 & " ,HUkin7S   "
        strSQL__1 = strSQL__1 & " ,HUkin8    "
        strSQL__1 = strSQL__1 & " ,HUkin8S   "
        strSQL__1 = strSQL__1 & " ,HUkin9    "
        strSQL__1 = strSQL__1 & " ,HUkin9S   "
        strSQL__1 = strSQL__1 & " ,HUkin10   "
        strSQL__1 = strSQL__1 & " ,HUkin10S  "
        strSQL__1 = strSQL__1 & " ,HTDATE "
        strSQL__1 = strSQL__1 & " ,SMDATE "
        strSQL__1 = strSQL__1 & " ,MEMO "
        strSQL__1 = strSQL__1 & " ,NBRITU "
        strSQL__1 = strSQL__1 & " ,HMINSUU "
        strSQL__1 = strSQL__1 & " ,HMAXSUU "
        strSQL__1 = strSQL__1 & " ,GAZOU "
        strSQL__1 = strSQL__1 & " ,HINBAN_N "
        strSQL__1 = strSQL__1 & " ,COLOR_N "
        strSQL__1 = strSQL__1 & " ,HKOSU "
        strSQL__1 = strSQL__1 & " ,HCDATE "
        strSQL__1 = strSQL__1 & " ,BHDATE "
        '### 2020/03/04 START
        strSQL__1 = strSQL__1 & " ,MENKUBN "
        '### 2020/03/04 END
        strSQL__1 = strSQL__1 & " ,FPOINT "

        '### 2020/04/15 Start
        strSQL__1 = strSQL__1 & " ,TAXNO_D "
        strSQL__1 = strSQL__1 & " ,TAXNO "
        strSQL__1 = strSQL__1 & " ,TAXNO2 "
        '### 2020/04/15 End

        '2022/01/20 混合税率対応 START
        strSQL__1 = strSQL__1 & " ,UKINS_K2 "
        ' These six _K2 columns sit between TAXNO2 and DELFLAG, and the select list repeats them
        ' in the same order, so both blocks must be edited together.
        strSQL__1 = strSQL__1 & " ,UKIN_K2 "
        strSQL__1 = strSQL__1 & " ,UKINS1_K2 "
        strSQL__1 = strSQL__1 & " ,UKIN1_K2 "
        strSQL__1 = strSQL__1 & " ,UKINS2_K2 "
        strSQL__1 = strSQL__1 & " ,UKIN2_K2 "
        '2022/01/20 混合税率対応 END

        strSQL__1 = strSQL__1 & " ,DELFLAG "
        '### 2014/07/03 END
        strSQL__1 = strSQL__1 & " ) "

        ' The select list mirrors the insert list column for column up to UKIN2_K2. Where the
        ' insert list ends with DELFLAG, the select list ends with the literal 3, so every row
        ' copied by this statement is stored in SSYOHN with DELFLAG 3.
        strSQL__1 = strSQL__1 & " SELECT  "
        strSQL__1 = strSQL__1 & "  KAISYA  "
        strSQL__1 = strSQL__1 & " ,TENPO   "
        strSQL__1 = strSQL__1 & " ,CD      "
        strSQL__1 = strSQL__1 & " ,SCD     "
        strSQL__1 = strSQL__1 & " ,NM      "
        strSQL__1 = strSQL__1 & " ,KANA    "
        strSQL__1 = strSQL__1 & " ,KIKAKU  "
        strSQL__1 = strSQL__1 & " ,BUMON   "
        strSQL__1 = strSQL__1 & " ,MAKER   "
        strSQL__1 = strSQL__1 & " ,CLASS   "
        strSQL__1 = strSQL__1 & " ,REPOT   "
        strSQL__1 = strSQL__1 & " ,HINBAN  "
        strSQL__1 = strSQL__1 & " ,COLOR   "
        strSQL__1 = strSQL__1 & " ,SSIZE   "
        strSQL__1 = strSQL__1 & " ,URITAX  "
        strSQL__1 = strSQL__1 & " ,SIRTAX  "
        strSQL__1 = strSQL__1 & " ,ITAK    "
        strSQL__1 = strSQL__1 & " ,SETKUB  "
        strSQL__1 = strSQL__1 & " ,NKUBN1  "
        strSQL__1 = strSQL__1 & " ,NKUBN2  "
        strSQL__1 = strSQL__1 & " ,PBAISU  "
        strSQL__1 = strSQL__1 & " ,MIX     "
        strSQL__1 = strSQL__1 & " ,TANABAN "
        strSQL__1 = strSQL__1 & " ,TANTO   "
        strSQL__1 = strSQL__1 & " ,SYUKYU  "
        strSQL__1 = strSQL__1 & " ,DOSUU   "
        strSQL__1 = strSQL__1 & " ,YOURYOU "
        strSQL__1 = strSQL__1 & " ,IRISUU  "
        strSQL__1 = strSQL__1 & " ,TANI    "
        strSQL__1 = strSQL__1 & " ,TEIKA   "
        strSQL__1 = strSQL__1 & " ,IDKIN   "
        strSQL__1 = strSQL__1 & " ,SIIRE   "
        strSQL__1 = strSQL__1 & " ,UKINS   "
        strSQL__1 = strSQL__1 & " ,UKIN    "
        strSQL__1 = strSQL__1 & " ,DKINS   "
        strSQL__1 = strSQL__1 & " ,DKIN    "
        strSQL__1 = strSQL__1 & " ,TUKINS  "
        strSQL__1 = strSQL__1 & " ,TUKIN   "
        strSQL__1 = strSQL__1 & " ,TDKINS  "
        strSQL__1 = strSQL__1 & " ,TDKIN   "
        strSQL__1 = strSQL__1 & " ,SIIRE1  "
        strSQL__1 = strSQL__1 & " ,UKINS1  "
        strSQL__1 = strSQL__1 & " ,UKIN1   "
        strSQL__1 = strSQL__1 & " ,DKINS1  "
        strSQL__1 = strSQL__1 & " ,DKIN1   "
        strSQL__1 = strSQL__1 & " ,SIIRE2  "
        strSQL__1 = strSQL__1 & " ,UKINS2  "
        strSQL__1 = strSQL__1 & " ,UKIN2   "
        strSQL__1 = strSQL__1 & " ,DKINS2  "
        strSQL__1 = strSQL__1 & " ,DKIN2   "
        strSQL__1 = strSQL__1 & " ,KUKIN1  "
        strSQL__1 = strSQL__1 & " ,KUKIN2  "
        strSQL__1 = strSQL__1 & " ,KUKIN3  "
        strSQL__1 = strSQL__1 & " ,UDATE   "
        strSQL__1 = strSQL__1 & " ,SETDATE "
        strSQL__1 = strSQL__1 & " ,HENDATE "
        strSQL__1 = strSQL__1 & " ,DELDATE "
        strSQL__1 = strSQL__1 & " ,KOSDATE "
        strSQL__1 = strSQL__1 & " ,KOSTIME "
        strSQL__1 = strSQL__1 & " ,TNMTNO  "
        strSQL__1 = strSQL__1 & " ,PGMID   "
        strSQL__1 = strSQL__1 & " ,SSDATE  "
        strSQL__1 = strSQL__1 & " ,ESDATE  "
        strSQL__1 = strSQL__1 & " ,COLONO  "
        strSQL__1 = strSQL__1 & " ,SIZENO  "
        strSQL__1 = strSQL__1 & " ,KISETU  "
        strSQL__1 = strSQL__1 & " ,GENKA   "
        strSQL__1 = strSQL__1 & " ,PRES    "
        strSQL__1 = strSQL__1 & " ,KIKAKCD1"
        strSQL__1 = strSQL__1 & " ,KIKAKCD2"
        strSQL__1 = strSQL__1 & " ,KIKAKCD3"
        strSQL__1 = strSQL__1 & " ,KIKAKCD4"
        strSQL__1 = strSQL__1 & " ,KIKAKCD5"
        strSQL__1 = strSQL__1 & " ,KIKAKCD6"
        strSQL__1 = strSQL__1 & " ,HINKUBN1"
        strSQL__1 = strSQL__1 & " ,HINKUBN2"
        strSQL__1 = strSQL__1 & " ,ZKOSU   "
        strSQL__1 = strSQL__1 & " ,ZDKEI   "
        strSQL__1 = strSQL__1 & " ,ZUKEI   "
        strSQL__1 = strSQL__1 & " ,OPEN1   "
        '### 2014/07/03 STart
        strSQL__1 = strSQL__1 & " ,KINKYU "
        strSQL__1 = strSQL__1 & " ,KDATE "
        strSQL__1 = strSQL__1 & " ,HUkin1    "
        strSQL__1 = strSQL__1 & " ,HUkin1S   "
        strSQL__1 = strSQL__1 & " ,HUkin2    "
        strSQL__1 = strSQL__1 & " ,HUkin2S   "
        strSQL__1 = strSQL__1 & " ,HUkin3    "
        strSQL__1 = strSQL__1 & " ,HUkin3S   "
        strSQL__1 = strSQL__1 & " ,HUkin4    "
        strSQL__1 = strSQL__1 & " ,HUkin4S   "
        strSQL__1 = strSQL__1 & " ,HUkin5    "
        strSQL__1 = strSQL__1 & " ,HUkin5S   "
        strSQL__1 = strSQL__1 & " ,HUkin6    "
        strSQL__1 = strSQL__1 & " ,HUkin6S   "
        strSQL__1 = strSQL__1 & " ,HUkin7    "
        strSQL__1 = strSQL__1 & " ,HUkin7S   "
        strSQL__1 = strSQL__1 & " ,HUkin8    "
        strSQL__1 = strSQL__1 & " ,HUkin8S   "
        strSQL__1 = strSQL__1 & " ,HUkin9    "
        strSQL__1 = strSQL__1 & " ,HUkin9S   "
        strSQL__1 = strSQL__1 & " ,HUkin10   "
        strSQL__1 = strSQL__1 & " ,HUkin10S  "
        strSQL__1 = strSQL__1 & " ,HTDATE "
        strSQL__1 = strSQL__1 & " ,SMDATE "
        strSQL__1 = strSQL__1 & " ,MEMO "
        strSQL__1 = strSQL__1 & " ,NBRITU "
        strSQL__1 = strSQL__1 & " ,HMINSUU "
        strSQL__1 = strSQL__1 & " ,HMAXSUU "
        strSQL__1 = strSQL__1 & " ,GAZOU "
        strSQL__1 = strSQL__1 & " ,HINBAN_N "
        strSQL__1 = strSQL__1 & " ,COLOR_N "
        strSQL__1 = strSQL__1 & " ,HKOSU "
        strSQL__1 = strSQL__1 & " ,HCDATE "
        strSQL__1 = strSQL__1 & " ,BHDATE "
        '### 2020/03/04 START
        strSQL__1 = strSQL__1 & " ,MENKUBN "
        '### 2020/03/04 END
        strSQL__1 = strSQL__1 & " ,FPOINT "

        '### 2020/04/15 Start
        strSQL__1 = strSQL__1 & " ,TAXNO_D "
        strSQL__1 = strSQL__1 & " ,TAXNO "
        strSQL__1 = strSQL__1 & " ,TAXNO2 "
        '### 2020/04/15 End

        '2022/01/20 混合税率対応 START
        strSQL__1 = strSQL__1 & " ,UKINS_K2 "
        ' These must match the _K2 block in the insert list exactly. Right after them, the
        ' constant 3 takes the position of DELFLAG.
        strSQL__1 = strSQL__1 & " ,UKIN_K2 "
        strSQL__1 = strSQL__1 & " ,UKINS1_K2 "
        strSQL__1 = strSQL__1 & " ,UKIN1_K2 "
        strSQL__1 = strSQL__1 & " ,UKINS2_K2 "
        strSQL__1 = strSQL__1 & " ,UKIN2_K2 "

        '2022/01/20 混合税率対応 END

        strSQL__1 = strSQL__1 & " ,3       "
        '### 2014/07/03 END
        strSQL__1 = strSQL__1 & " FROM SYOHN "
        ' Only SYOHN rows whose company, store and code equal the three bound values are copied.
        ' When no row matches, the statement inserts nothing, and the result then depends on how
        ' FncSQL_write_Exec_No reports zero affected rows.
        strSQL__1 = strSQL__1 & " WHERE"
        strSQL__1 = strSQL__1 & "     KAISYA= :KAISYA "
        strSQL__1 = strSQL__1 & " AND TENPO= :TENPO "
        strSQL__1 = strSQL__1 & " AND CD= :JAN "

        ''**** パラメータ設定 ******
        objKAISYAs = New OracleParameter("KAISYA", OracleDbType.Int32)
        objTENPOs = New OracleParameter("TENPO", OracleDbType.Int32)
        ' The CD column is compared against a placeholder named JAN, bound as Int64 from mlngCD.
        ' Company and store are bound as Int32.
        objCDs = New OracleParameter("JAN", OracleDbType.Int64)
        objKAISYAs.Direction = ParameterDirection.Input
        objTENPOs.Direction = ParameterDirection.Input
        objCDs.Direction = ParameterDirection.Input

        ' The values are taken from the member fields at this moment, so the key must be set on
        ' the object before the call.
        objKAISYAs.Value = mintKAISYA
        objTENPOs.Value = mintTENPO
        objCDs.Value = mlngCD

        ' The parameters are added in the same order as the :KAISYA, :TENPO and :JAN placeholders
        ' appear in the SQL. This keeps them aligned whether the provider binds by position or by
        ' name.
        With cmdDB
            .Parameters.Add(objKAISYAs)
            .Parameters.Add(objTENPOs)
            .Parameters.Add(objCDs)
        End With

        ' The helper runs the statement on this command. Its Boolean replaces the True assigned at
        ' the top and becomes the method's return value.
        bln = FncSQL_write_Exec_No(cmdDB, strSQL__1)

        cmdDB = Nothing

        '戻り値の設定
        FncSSyohn_InsertSelect_H1294MT = bln
    End Function

    '**********************************************************************************
    '*  処理名  　   : INSERT
    '*  関数名  　   : FncSyohnH_Insert配列
    '*  構文 　 　   : FncSyohnH_Insert()
    '*  機能説明　   : 
    '*  戻り値 　   : 0=False True
    '*  備考  　　   : なし
    '**********************************************************************************
    Public Function FncSyohnH_Insert配列() As Boolean
        ' Inserts one SYOHN_H row built entirely from member fields. Unlike the update below, no
        ' mbln有効 flag is consulted and SETDATE is written too, so whatever each field holds at
        ' call time is stored.
        Dim cmdDB As New OracleCommand
        Dim strSQL__1 As String
        Dim bln As Boolean
        Dim objCDs As OracleParameter
        Dim objHKUBNs As OracleParameter
        Dim objHATENs As OracleParameter
        Dim objHALOTs As OracleParameter
        Dim objTZAIKOs As OracleParameter
        Dim objZHADATEs As OracleParameter
        Dim objHATDATEs As OracleParameter
        Dim objSETDATEs As OracleParameter
        Dim objHENDATEs As OracleParameter
        Dim objKOSDATEs As OracleParameter
        Dim objKOSTIMEs As OracleParameter
        Dim objTNMTNOs As OracleParameter
        Dim objPGMIDs As OracleParameter
        Dim objKAISYAs As OracleParameter
        Dim objTENPOs As OracleParameter

        '戻り値の初期化
        FncSyohnH_Insert配列 = True

        '***********************************************************
        'SQL設定
        '***********************************************************
        '商品マスタ
        strSQL__1 = ""
        strSQL__1 = ""
        ' Fifteen columns are followed by fifteen placeholders in the same order. The CD column
        ' receives the :JAN placeholder, so the column name and the parameter name differ for the
        ' product code.
        strSQL__1 = strSQL__1 & " INSERT  INTO  SYOHN_H ( "
        strSQL__1 = strSQL__1 & "  KAISYA "
        strSQL__1 = strSQL__1 & " ,TENPO "
        strSQL__1 = strSQL__1 & " ,CD "
        strSQL__1 = strSQL__1 & " ,HKUBN "
        strSQL__1 = strSQL__1 & " ,HATEN "
        strSQL__1 = strSQL__1 & " ,HALOT "
        strSQL__1 = strSQL__1 & " ,TZAIKO"
        strSQL__1 = strSQL__1 & " ,ZHADATE "
        strSQL__1 = strSQL__1 & " ,HATDATE "
        strSQL__1 = strSQL__1 & " ,SETDATE "
        strSQL__1 = strSQL__1 & " ,HENDATE "
        strSQL__1 = strSQL__1 & " ,KOSDATE "
        strSQL__1 = strSQL__1 & " ,KOSTIME "
        strSQL__1 = strSQL__1 & " ,TNMTNO "
        strSQL__1 = strSQL__1 & " ,PGMID "
        strSQL__1 = strSQL__1 & "  )  VALUES  ( "
        strSQL__1 = strSQL__1 & "  :KAISYA "
        strSQL__1 = strSQL__1 & " ,:TENPO "
        strSQL__1 = strSQL__1 & " ,:JAN "
        strSQL__1 = strSQL__1 & " ,:HKUBN "
        strSQL__1 = strSQL__1 & " ,:HATEN "
        strSQL__1 = strSQL__1 & " ,:HALOT "
        strSQL__1 = strSQL__1 & " ,:TZAIKO "
        strSQL__1 = strSQL__1 & " ,:ZHADATE "
        strSQL__1 = strSQL__1 & " ,:HATDATE "
        strSQL__1 = strSQL__1 & " ,:SETDATE "
        strSQL__1 = strSQL__1 & " ,:HENDATE "
        strSQL__1 = strSQL__1 & " ,:KOSDATE "
        strSQL__1 = strSQL__1 & " ,:KOSTIME "
        strSQL__1 = strSQL__1 & " ,:TNMTNO "
        strSQL__1 = strSQL__1 & " ,:PGMID "
        strSQL__1 = strSQL__1 & " )"

        ''**** パラメータ設定 ******
        objKAISYAs = New OracleParameter("KAISYA", OracleDbType.Int32)
        objTENPOs = New OracleParameter("TENPO", OracleDbType.Int32)
        ' The key code is bound as Int64, the date, time and TNMTNO values as Int32, HALOT and
        ' TZAIKO as Decimal, and PGMID as Varchar2. The member fields are handed over as they are,
        ' so they need to convert to these types when the command runs.
        objCDs = New OracleParameter("JAN", OracleDbType.Int64)
        objHKUBNs = New OracleParameter("HKUBN", OracleDbType.Int32)
        objHATENs = New OracleParameter("HATEN", OracleDbType.Int32)
        objHALOTs = New OracleParameter("HALOT", OracleDbType.Decimal)
        objTZAIKOs = New OracleParameter("TZAIKO", OracleDbType.Decimal)
        objZHADATEs = New OracleParameter("ZHADATE", OracleDbType.Int32)
        objHATDATEs = New OracleParameter("HATDATE", OracleDbType.Int32)
        objSETDATEs = New OracleParameter("SETDATE", OracleDbType.Int32)
        objHENDATEs = New OracleParameter("HENDATE", OracleDbType.Int32)
        objKOSDATEs = New OracleParameter("KOSDATE", OracleDbType.Int32)
        objKOSTIMEs = New OracleParameter("KOSTIME", OracleDbType.Int32)
        objTNMTNOs = New OracleParameter("TNMTNO", OracleDbType.Int32)
        objPGMIDs = New OracleParameter("PGMID", OracleDbType.Varchar2)
        objKAISYAs.Direction = ParameterDirection.Input
        objTENPOs.Direction = ParameterDirection.Input
        objCDs.Direction = ParameterDirection.Input
        objHKUBNs.Direction = ParameterDirection.Input
        objHATENs.Direction = ParameterDirection.Input
        objHALOTs.Direction = ParameterDirection.Input
        objTZAIKOs.Direction = ParameterDirection.Input
        objZHADATEs.Direction = ParameterDirection.Input
        objHATDATEs.Direction = ParameterDirection.Input
        objSETDATEs.Direction = ParameterDirection.Input
        objHENDATEs.Direction = ParameterDirection.Input
        objKOSDATEs.Direction = ParameterDirection.Input
        objKOSTIMEs.Direction = ParameterDirection.Input
        objTNMTNOs.Direction = ParameterDirection.Input
        objPGMIDs.Direction = ParameterDirection.Input

        ' Each parameter takes its member field. mlngCD, for example, feeds both the CD column and
        ' the JAN placeholder.
        objKAISYAs.Value = mintKAISYA
        objTENPOs.Value = mintTENPO
        objCDs.Value = mlngCD
        objHKUBNs.Value = mintHKUBN
        objHATENs.Value = mintHATEN
        objHALOTs.Value = mdecHALOT
        objTZAIKOs.Value = mdecTZAIKO
        objZHADATEs.Value = mintZHADATE
        objHATDATEs.Value = mintHATDATE
        objSETDATEs.Value = mintSETDATE
        objHENDATEs.Value = mintHENDATE
        objKOSDATEs.Value = mintKOSDATE
        objKOSTIMEs.Value = mintKOSTIME
        objTNMTNOs.Value = mintTNMTNO
        objPGMIDs.Value = mstrPGMID

        ' The parameters are added in exactly the placeholder order of the VALUES list, KAISYA
        ' first and PGMID last. Inserting or moving a column means moving its Add call to the
        ' matching position.
        With cmdDB
            .Parameters.Add(objKAISYAs)
            .Parameters.Add(objTENPOs)
            .Parameters.Add(objCDs)
            .Parameters.Add(objHKUBNs)
            .Parameters.Add(objHATENs)
            .Parameters.Add(objHALOTs)
            .Parameters.Add(objTZAIKOs)
            .Parameters.Add(objZHADATEs)
            .Parameters.Add(objHATDATEs)
            .Parameters.Add(objSETDATEs)
            .Parameters.Add(objHENDATEs)
            .Parameters.Add(objKOSDATEs)
            .Parameters.Add(objKOSTIMEs)
            .Parameters.Add(objTNMTNOs)
            .Parameters.Add(objPGMIDs)
        End With

        ' Whether a second insert for an existing company, store and code is rejected depends on
        ' the constraints of SYOHN_H, which this method does not check. The helper's Boolean is
        ' returned as is.
        bln = FncSQL_write_Exec_No(cmdDB, strSQL__1)

        cmdDB = Nothing

        '戻り値の設定
        FncSyohnH_Insert配列 = bln
    End Function

    '**********************************************************************************
    '*  処理名  　　  : 対象のレコードを取得する
    '*  関数名  　　  : FncSyohnH_Select_F1280MTA
    '*  構文 　 　  　: FncSyohnH_Select_F1280MTA()
    '*  機能説明　  　: [F1280MT]販売終了商品洗い出しから呼ばれる処理
    '*  戻り値 　  　: 0=False True
    '*  備考  　　  　: なし
    '**********************************************************************************
    Public Function FncSyohnH_Select_F1280MTA(ByRef dtbTable As DataTable) As Boolean
        ' Fills dtbTable with the TENPO and CD of SYOHN_H rows listed in TANAKAN for the current
        ' stocktake. Unlike the other methods it reads the globals gintKAISYA, gintTENPO and
        ' gintTNMTNO instead of member fields, and it binds no parameters; those values are
        ' written straight into the SQL text.
        Dim cmdDB As New OracleCommand
        Dim strSQL__1 As String
        Dim bln As Boolean

        '戻り値の初期化
        FncSyohnH_Select_F1280MTA = True

        '***********************************************************
        'SQL設定
        '***********************************************************
        strSQL__1 = ""
        strSQL__1 = ""
        strSQL__1 = strSQL__1 & "SELECT "
        strSQL__1 = strSQL__1 & "  NVL(A.TENPO    , 0) AS TENPO "
        strSQL__1 = strSQL__1 & " ,NVL(A.CD       , 0) AS CD "
        strSQL__1 = strSQL__1 & " FROM SYOHN_H A , " & vbCrLf
        ' Inline view Z lists TTENPO and TJAN from the TANAKAN rows of the global company, store
        ' and TNMTNO. NVL turns a null TTENPO or TJAN into 0, so such a row can only join a
        ' SYOHN_H row whose TENPO or CD is 0.
        strSQL__1 = strSQL__1 & "   ( SELECT NVL(X.TTENPO ,0 ) AS TTENPO "
        strSQL__1 = strSQL__1 & "           ,NVL(X.TJAN   ,0 ) AS TJAN " & vbCrLf
        strSQL__1 = strSQL__1 & "       FROM TANAKAN X "
        strSQL__1 = strSQL__1 & "      WHERE " & vbCrLf
        ' The & operator turns the integer globals into text. For example, gintKAISYA = 1,
        ' gintTENPO = 20 and gintTNMTNO = 5 yield X.KAISYA = 1, X.TENPO = 20 and X.TNMTNO = 5
        ' inside the view. The vbCrLf pieces only add line breaks, which Oracle treats as
        ' whitespace.
        strSQL__1 = strSQL__1 & "            X.KAISYA = " & gintKAISYA
        strSQL__1 = strSQL__1 & "        AND X.TENPO  = " & gintTENPO
        strSQL__1 = strSQL__1 & "        AND X.TNMTNO = " & gintTNMTNO & vbCrLf
        strSQL__1 = strSQL__1 & "    ) Z "
        ' The unqualified KAISYA here is SYOHN_H's column, because Z exposes only TTENPO and TJAN.
        ' The join uses Z.TTENPO, not gintTENPO, so the store returned is the TTENPO held in
        ' TANAKAN, which may differ from gintTENPO. A SYOHN_H row matched by several TANAKAN rows
        ' appears once per match.
        strSQL__1 = strSQL__1 & " WHERE " & vbCrLf
        strSQL__1 = strSQL__1 & "     KAISYA   = " & gintKAISYA
        strSQL__1 = strSQL__1 & " AND Z.TTENPO = A.TENPO "
        strSQL__1 = strSQL__1 & " AND Z.TJAN   = A.CD " & vbCrLf

        'SQLの実行
        bln = FncSQL_Read_Exec_Table(cmdDB, Nothing, strSQL__1, dtbTable)

        ' The rows reach the caller only through dtbTable, which was passed ByRef to
        ' FncSQL_Read_Exec_Table together with the SQL text and Nothing as its second argument.
        ' That helper's Boolean is returned below.
        cmdDB = Nothing

        '戻り値の設定
        FncSyohnH_Select_F1280MTA = bln
    End Function

    '**********************************************************************************
    '*  処理名  　　  : UPDATE
    '*  関数名  　　  : FncSyohnH_Update
    '*  構文 　 　　  : FncSyohnH_Update()
    '*  機能説明　　  : 
    '*  戻り値 　　  : 0=False True
    '*  備考  　　　  : なし
    '**********************************************************************************
    Public Function FncSyohnH_Update配列() As Boolean
        ' Updates the SYOHN_H rows for the member company, store and code. HKUBN, HATEN, HALOT,
        ' TZAIKO, HATDATE and ZHADATE are each written only when their mbln有効 entry (indices 4 to
        ' 9) is True; HENDATE, KOSDATE, KOSTIME, TNMTNO and PGMID are written on every call. A
        ' column whose flag is False keeps its stored value.
        Dim cmdDB As New OracleCommand
        Dim strSQL__1 As String
        Dim bln As Boolean
        Dim objCDs As OracleParameter
        Dim objHKUBNs As OracleParameter
        Dim objHATENs As OracleParameter
        Dim objHALOTs As OracleParameter
        Dim objTZAIKOs As OracleParameter
        Dim objZHADATEs As OracleParameter
        Dim objHATDATEs As OracleParameter
        Dim objSETDATEs As OracleParameter
        Dim objHENDATEs As OracleParameter
        Dim objKOSDATEs As OracleParameter
        Dim objKOSTIMEs As OracleParameter
        Dim objTNMTNOs As OracleParameter
        Dim objPGMIDs As OracleParameter
        Dim objKAISYAs As OracleParameter
        Dim objTENPOs As OracleParameter

        '戻り値の初期化
        FncSyohnH_Update配列 = True

        '***********************************************************
        'SQL設定
        '***********************************************************
        '商品マスタ
        strSQL__1 = ""
        strSQL__1 = ""
        strSQL__1 = strSQL__1 & "UPDATE SYOHN_H SET"
        'NULL値チェック
        If mbln有効(4) = True Then
            ' Each optional fragment ends in a comma and is followed by the fixed HENDATE
            ' assignment. This way no combination of flags leaves a dangling comma before WHERE.
            strSQL__1 = strSQL__1 & " HKUBN= :HKUBN,  "
        End If
        If mbln有効(5) = True Then
            strSQL__1 = strSQL__1 & " HATEN= :HATEN, "
        End If
        If mbln有効(6) = True Then
            strSQL__1 = strSQL__1 & " HALOT= :HALOT, "
        End If
        If mbln有効(7) = True Then
            strSQL__1 = strSQL__1 & " TZAIKO= :TZAIKO,"
        End If
        If mbln有効(8) = True Then
            strSQL__1 = strSQL__1 & " HATDATE= :HATDATE, "
        End If
        If mbln有効(9) = True Then
            strSQL__1 = strSQL__1 & " ZHADATE= :ZHADATE, "
        End If
        ' These five assignments are unconditional, so the SET clause is never empty, even when
        ' all six flags are False.
        strSQL__1 = strSQL__1 & " HENDATE= :HENDATE,"
        strSQL__1 = strSQL__1 & " KOSDATE= :KOSDATE,"
        strSQL__1 = strSQL__1 & " KOSTIME= :KOSTIME,"
        strSQL__1 = strSQL__1 & " TNMTNO= :TNMTNO, "
        strSQL__1 = strSQL__1 & " PGMID= :PGMID "
        ' The key comes last in the SQL. When no row has this company, store and code, nothing is
        ' updated, and the outcome rests on how FncSQL_write_Exec_No reports zero affected rows.
        strSQL__1 = strSQL__1 & " WHERE"
        strSQL__1 = strSQL__1 & "     KAISYA= :KAISYA "
        strSQL__1 = strSQL__1 & " AND TENPO= :TENPO "
        strSQL__1 = strSQL__1 & " AND CD= :JAN "

        ''**** パラメータ設定 ******
        objKAISYAs = New OracleParameter("KAISYA", OracleDbType.Int32)
        objTENPOs = New OracleParameter("TENPO", OracleDbType.Int32)
        objCDs = New OracleParameter("JAN", OracleDbType.Int64)
        objHKUBNs = New OracleParameter("HKUBN", OracleDbType.Int32)
        objHATENs = New OracleParameter("HATEN", OracleDbType.Int32)
        objHALOTs = New OracleParameter("HALOT", OracleDbType.Decimal)
        objTZAIKOs = New OracleParameter("TZAIKO", OracleDbType.Decimal)
        objZHADATEs = New OracleParameter("ZHADATE", OracleDbType.Int32)
        objHATDATEs = New OracleParameter("HATDATE", OracleDbType.Int32)
        objSETDATEs = New OracleParameter("SETDATE", OracleDbType.Int32)
        objHENDATEs = New OracleParameter("HENDATE", OracleDbType.Int32)
        objKOSDATEs = New OracleParameter("KOSDATE", OracleDbType.Int32)
        objKOSTIMEs = New OracleParameter("KOSTIME", OracleDbType.Int32)
        objTNMTNOs = New OracleParameter("TNMTNO", OracleDbType.Int32)
        objPGMIDs = New OracleParameter("PGMID", OracleDbType.Varchar2)
        objKAISYAs.Direction = ParameterDirection.Input
        objTENPOs.Direction = ParameterDirection.Input
        objCDs.Direction = ParameterDirection.Input
        objHKUBNs.Direction = ParameterDirection.Input
        objHATENs.Direction = ParameterDirection.Input
        objHALOTs.Direction = ParameterDirection.Input
        objTZAIKOs.Direction = ParameterDirection.Input
        objHATDATEs.Direction = ParameterDirection.Input
        objZHADATEs.Direction = ParameterDirection.Input
        objSETDATEs.Direction = ParameterDirection.Input
        objHENDATEs.Direction = ParameterDirection.Input
        objKOSDATEs.Direction = ParameterDirection.Input
        objKOSTIMEs.Direction = ParameterDirection.Input
        objTNMTNOs.Direction = ParameterDirection.Input
        objPGMIDs.Direction = ParameterDirection.Input
        ' All values are assigned, but only the parameters added below reach the command. A
        ' flagged-off value is therefore ignored rather than written.
        objKAISYAs.Value = mintKAISYA
        objTENPOs.Value = mintTENPO
        objCDs.Value = mlngCD
        objHKUBNs.Value = mintHKUBN
        objHATENs.Value = mintHATEN
        objHALOTs.Value = mdecHALOT
        objTZAIKOs.Value = mdecTZAIKO
        objHATDATEs.Value = mintHATDATE
        objZHADATEs.Value = mintZHADATE
        objSETDATEs.Value = mintSETDATE
        objHENDATEs.Value = mintHENDATE
        objKOSDATEs.Value = mintKOSDATE
        objKOSTIMEs.Value = mintKOSTIME
        objTNMTNOs.Value = mintTNMTNO
        objPGMIDs.Value = mstrPGMID
        With cmdDB
            ' Each Add is gated by the same mbln有効 index used when building the SET clause, and
            ' the order follows the placeholders exactly; the two checks must stay paired. For
            ' example, with only flags 6 and 9 True, the SQL holds HALOT, ZHADATE, HENDATE,
            ' KOSDATE, KOSTIME, TNMTNO, PGMID, KAISYA, TENPO and JAN, and ten parameters are added
            ' in that same order.
            If mbln有効(4) = True Then
                .Parameters.Add(objHKUBNs)
            End If
            If mbln有効(5) = True Then
                .Parameters.Add(objHATENs)
            End If
            If mbln有効(6) = True Then
                .Parameters.Add(objHALOTs)
            End If
            If mbln有効(7) = True Then
                .Parameters.Add(objTZAIKOs)
            End If
            If mbln有効(8) = True Then
                ' HATDATE (flag 8) precedes ZHADATE (flag 9) both here and in the SET clause, the
                ' reverse of their order in the insert method. Swapping only one of the two places
                ' would misalign them.
                .Parameters.Add(objHATDATEs)
            End If
            If mbln有効(9) = True Then
                .Parameters.Add(objZHADATEs)
            End If
            .Parameters.Add(objHENDATEs)
            .Parameters.Add(objKOSDATEs)
            .Parameters.Add(objKOSTIMEs)
            .Parameters.Add(objTNMTNOs)
            .Parameters.Add(objPGMIDs)
            ' The three key parameters are added last because their placeholders sit in the WHERE
            ' clause, after every SET assignment.
            .Parameters.Add(objKAISYAs)
            .Parameters.Add(objTENPOs)
            .Parameters.Add(objCDs)
        End With

        ' The helper's Boolean becomes the method's return value, replacing the initial True.
        bln = FncSQL_write_Exec_No(cmdDB, strSQL__1)

        cmdDB = Nothing

        '戻り値の設定
        FncSyohnH_Update配列 = bln
    End Function

End Class
