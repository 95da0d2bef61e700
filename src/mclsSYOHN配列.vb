' Writes product-related rows to Oracle in batches: each public array holds one column, and index
' i across the arrays forms row i. Each insert or delete method binds whole arrays as parameters,
' so one statement runs once per index up to gintMax. Callers fill the arrays, set gintMax, open
' mcnnMate and begin mtrnOracle before calling the write methods. Every write goes through
' FncSQL_write_Exec_No, which attaches the shared connection and transaction, rolls the
' transaction back on any exception and logs the SQL text. Nothing here commits, so commit stays
' with the caller; FncSQL_Read_Exec_Table runs a query on the same connection and loads the result
' into a DataTable.
Option Strict Off
Option Explicit On

Imports Oracle.DataAccess.Client
Imports clsCommDB

Partial Public Class mclsSYOHN配列
    ''' <summary>
    ''' Shared connection for every command built here; this file creates it but never opens it, so
    ''' it must be open before any read or write method runs.
    ''' </summary>
    Public mcnnMate As New OracleConnection
    ''' <summary>
    ''' Transaction that every write joins; FncSQL_write_Exec_No rolls it back on failure, but
    ''' beginning and committing it are left to the caller.
    ''' </summary>
    Public mtrnOracle As OracleTransaction

    ''' <summary>
    ''' Logging helper; a failed statement is reported through psbログ出力ERR or psbログ出力ERR_LOG
    ''' depending on gblnAutoRun.
    ''' </summary>
    Public mobjcommDB As New mclsCommDB
    Public mobjSSyohn As New clsSSYOHN.mclsSSYOHN

    ''' <summary>
    ''' False sends errors to psbログ出力ERR, True to psbログ出力ERR_LOG; it changes only which logging call
    ''' is made.
    ''' </summary>
    Public gblnAutoRun As Boolean
    ''' <summary>
    ''' Program ID passed to the error log with the failing SQL; unlike the per-row mstrPGMID it is
    ''' never written to a table.
    ''' </summary>
    Public gstrPGMID As String = "clsSYOHN配列"

    ''' <summary>
    ''' Single-value company, store and terminal codes; the statements in this file bind the per-row
    ''' arrays mintKAISYA, mintTENPO and mintTNMTNO instead.
    ''' </summary>
    Public gintKAISYA As Integer    '会社ｺｰﾄﾞ
    Public gintTENPO As Integer     '店舗ｺｰﾄﾞ
    Public gintTNMTNO As Integer    '端末番号
    ''' <summary>
    ''' From here each array is one column of a batch: the write methods bind the arrays directly,
    ''' so a row's values must sit at the same index in every array a statement uses, or values from
    ''' different rows get mixed in one record.
    ''' </summary>
    Public mintKAISYA() As Integer      '会社ｺｰﾄﾞ
    Public mintTENPO() As Integer       '店舗ｺｰﾄﾞ
    ''' <summary>
    ''' Held as Long and bound as Int64; it fills LASTSIIRE.JAN and, in the SSYOHN delete, the CD
    ''' column.
    ''' </summary>
    Public mlngCD() As Long             'JANｺｰﾄﾞ
    Public mlngSCD() As Long            'JANｺｰﾄﾞ
    Public mstrNM() As String           '名称
    Public mstrKANA() As String         'フリガナ
    Public mstrKIKAKU() As String       '規格
    Public mintBUMON() As Integer       '部門
    Public mintMAKER() As Integer       'メーカー
    Public mintCLASS() As Integer       '分類
    Public mintREPOT() As Integer       '帳票出力
    ''' <summary>
    ''' Written as Varchar2 to HINBAN.HINBAN by the HINBAN insert.
    ''' </summary>
    Public mstrHINBAN() As String       'メーカー品番
    Public mstrCOLOR() As String        'カラーコード
    Public mstrSSIZE() As String        'サイズ
    Public mintURITAX() As Integer      '売上課税
    Public mintSIRTAX() As Integer      '仕入課税
    ''' <summary>
    ''' Bound to HINBAN.ITAK through the :ITAKE placeholder in the HINBAN insert.
    ''' </summary>
    Public mintITAK() As Integer        '委託(RANK)
    Public mintSETKUB() As Integer      '商品セット
    Public mintNKUBN1() As Integer      '値入区分１
    Public mintNKUBN2() As Integer      '値入区分２
    Public mintPBAISU() As Integer      '梱包入数
    Public mintMIX() As Integer         '混合
    Public mintTANABAN() As Integer     '棚番号
    Public mlngTANTO() As Long          '担当者コード
    Public mintSYUKYU() As Integer      '終売日
    Public mdecDOSUU() As Decimal       '度数（近視）
    Public mdecYOURYOU() As Decimal     '容量
    Public mdecIRISUU() As Decimal      '入数
    Public mintTANI() As Integer        '単位
    Public mdecTEIKA() As Decimal       '定価
    Public mdecIDKIN() As Decimal       '移動金額
    Public mintSIIRE() As Integer       '仕入先
    ''' <summary>
    ''' mdecUKINS, mdecUKIN, mdecDKINS and mdecDKIN go to the LASTSIIRE price columns; mdecUKIN also
    ''' fills HINBAN.UKIN.
    ''' </summary>
    Public mdecUKINS() As Decimal       '売上値入
    Public mdecUKIN() As Decimal        '売上単価
    Public mdecDKINS() As Decimal       '現在値入
    Public mdecDKIN() As Decimal        '営業原価
    Public mdecTUKINS() As Decimal      '次期売上値入
    Public mdecTUKIN() As Decimal       '次期売上単価
    Public mdecTDKINS() As Decimal      '次期値入
    Public mdecTDKIN() As Decimal       '次期現在単価
    Public mintSIIRE1() As Integer      '仕入先
    Public mdecUKINS1() As Decimal      '売上値入*
    Public mdecUKIN1() As Decimal       '売上単価*
    Public mdecDKINS1() As Decimal      '現在値入*
    Public mdecDKIN1() As Decimal       '営業原価*
    Public mintSIIRE2() As Integer      '仕入先
    Public mdecUKINS2() As Decimal      '売上値入*
    Public mdecUKIN2() As Decimal       '売上単価
    Public mdecDKINS2() As Decimal      '現在値入*
    Public mdecDKIN2() As Decimal       '営業原価*
    Public mdecKUKIN1() As Decimal      '現在在庫単価１
    Public mdecKUKIN2() As Decimal      '現在在庫単価２
    Public mdecKUKIN3() As Decimal      '現在在庫単価３
    Public mintUDATE() As Integer       '更新日
    Public mintSSDATE() As Integer      '処分日
    Public mintESDATE() As Integer      'イベント終売日
    Public mintCOLONO() As Integer      '色番道番
    Public mintSIZENO() As Integer      'サイズ№
    Public mintKISETU() As Integer      '季節
    Public mintGENKA() As Integer       '原価算入区分
    Public mintPRES() As Integer        '旧価格シール
    Public mintKIKAKCD1() As Integer    '規格コード１
    Public mintKIKAKCD2() As Integer    '規格コード２
    Public mintKIKAKCD3() As Integer    '規格コード３
    Public mintKIKAKCD4() As Integer    '規格コード４
    Public mintKIKAKCD5() As Integer    '規格コード５
    Public mintKIKAKCD6() As Integer    '規格コード６
    Public mintHINKUBN1() As Integer    '品区分１
    Public mintHINKUBN2() As Integer    '品区分２
    Public mdecZKOSU() As Decimal       '現在在庫数
    Public mdecZDKEI() As Decimal       '現在在庫原価
    Public mdecZUKEI() As Decimal       '現在在庫売価
    Public mstrOPEN1() As String        '予備
    Public mintKINKYU() As Integer      '緊急
    Public mintKDATE() As Integer       '緊急報告日付
    Public mdecHUkin1() As Decimal      '変動売上単価１
    Public mdecHUkin1S() As Decimal      '変動売上単価１変更前
    Public mdecHUkin2() As Decimal      '変動売上単価２
    Public mdecHUkin2S() As Decimal      '変動売上単価２変更前
    Public mdecHUkin3() As Decimal      '変動売上単価３
    Public mdecHUkin3S() As Decimal      '変動売上単価３変更前
    Public mdecHUkin4() As Decimal      '変動売上単価４
    Public mdecHUkin4S() As Decimal      '変動売上単価４変更前
    Public mdecHUkin5() As Decimal      '変動売上単価５
    Public mdecHUkin5S() As Decimal      '変動売上単価５変更前
    Public mdecHUkin6() As Decimal      '変動売上単価６
    Public mdecHUkin6S() As Decimal      '変動売上単価６変更前
    Public mdecHUkin7() As Decimal      '変動売上単価７
    Public mdecHUkin7S() As Decimal      '変動売上単価７変更前
    Public mdecHUkin8() As Decimal      '変動売上単価８
    Public mdecHUkin8S() As Decimal      '変動売上単価８変更前
    Public mdecHUkin9() As Decimal      '変動売上単価９
    Public mdecHUkin9S() As Decimal      '変動売上単価９変更前
    Public mdecHUkin10() As Decimal     '変動売上単価１０
    Public mdecHUkin10S() As Decimal     '変動売上単価１０変更前
    Public mintHTDATE() As Integer      '変動売上単価達成日付
    Public mintSMDATE() As Integer      '変動売上単価締日
    Public mstrMEMO() As String         'メモ
    Public mintNBRitu() As Integer      '値入
    Public mintHMINSUU() As Integer      '発注最小数量
    Public mintHMAXSUU() As Integer      '発注最大数量
    Public mstrGAZOU() As String        '画像
    Public mintHINBAN_N() As Integer    'メーカー品番有（１）無（０）
    Public mintCOLOR_N() As Integer     'カラーコード有（１）無（０）
    Public mintHKOSU() As Integer    '更新回数
    Public mintHCDATE() As Integer   '品番変更日
    Public mintBHDATE() As Integer      '部門変更前（変更ﾌﾗｸﾞ（１）無（０）無）
    Public mintMenKubn() As Integer    '免税区分（課税（０）／非課税（１）／免税（２）
    Public mintFPOINT() As Integer    '対象の掛け率を持った取引先ユーザーＩＤ
    Public mstrMEMO2() As String      '印刷用メモ
    Public mstrMEMO3() As String      'おまかせ用写真説明
    Public mintTAXNO_D() As Integer       '消費税率データ行
    Public mintTAXNO() As Integer       '消費税率
    Public mintTAXNO2() As Integer      '消費税率２
    Public mdecUKINS_K2() As Decimal    '売上値入仮
    Public mdecUKIN_K2() As Decimal     '売上単価仮
    Public mdecUKINS1_K2() As Decimal   '売上値入仮*
    Public mdecUKIN1_K2() As Decimal    '売上単価仮*
    Public mdecUKINS2_K2() As Decimal   '売上値入仮*
    Public mdecUKIN2_K2() As Decimal    '売上単価仮*
    ''' <summary>
    ''' Registration date written to HINBAN.SETDATE on insert.
    ''' </summary>
    Public mintSETDATE() As Integer     '品番登録日
    Public mintHENDATE() As Integer     '品番変更日
    Public mintDELDATE() As Integer     '品番削除日
    ''' <summary>
    ''' mintKOSDATE, mintKOSTIME, mintTNMTNO and mstrPGMID are the per-row audit columns written by
    ''' both inserts.
    ''' </summary>
    Public mintKOSDATE() As Integer      '更新日
    Public mintKOSTIME() As Integer      '更新時間
    Public mintTNMTNO() As Integer       '更新時端末
    Public mstrPGMID() As String        '更新時プログラムＩＤ

    ''' <summary>
    ''' Per-row date bound as LDATE; with company, store and JAN it is the key the LASTSIIRE delete
    ''' matches on.
    ''' </summary>
    Public mintDATE() As Integer        'DATE
    ''' <summary>
    ''' Pre-sized to 151 elements, indexes 0 to 150, while the other arrays stay Nothing until the
    ''' caller allocates them.
    ''' </summary>
    Public mbln有効() As Boolean = New Boolean(150) {}      '有効フラグ

    ''' <summary>
    ''' Row count for array binding: each statement runs for indexes 0 to gintMax-1. With gintMax =
    ''' 2 the HINBAN insert adds two rows, one from mintKAISYA(0) with mstrHINBAN(0) and one from
    ''' mintKAISYA(1) with mstrHINBAN(1), so every bound array needs an element for each of those
    ''' indexes.
    ''' </summary>
    Public gintMax As Integer           '配列の大きさ

    Public mintTTENPO() As Integer      '店舗ｺｰﾄﾞ
    Public mintTBUMON() As Integer      '部門コード
    Public mlngTJAN() As Long        'JANｺｰﾄﾞ
    Public mintTYOU() As Integer           '調整前在庫数
    Public mintTANA() As Integer

    Public mintPR_SEQ As Integer     'SEQ
    Public mintPR_MODE As Integer    'モード
    Public mintPR_TNMTNO As Integer  '端末番号
    Public mlngPR_TANTO As Long   'ログインＩＤ
    Public mstrPR_PGMID As String    'プログラムＩＤ
    Public mintPR_DATE As Integer  '処理日付
    Public mintPR_TIME As Integer '処理時間

    Public mintHKUBN() As Integer       '発注品区分
    Public mintHATEN() As Integer       '発注値入率

    Public mdecHALOT() As Decimal       '発注時ロット数
    Public mdecTZAIKO() As Decimal       'ロット前在庫数ロット数

    Public mintZHADATE() As Integer      '在庫で発注日付
    Public mintHATDATE() As Integer      '発注日付

    Public mintSyohnTenpoLock As Integer = 0   '商品マスタ(店舗)ロック

    Private drdMate As OracleDataReader

    Private Const C_新規 As Integer = 1         '登録時処理区分
    Private Const C_変更 As Integer = 2         '登録時処理区分
    Private Const C_削除 As Integer = 3         '登録時処理区分

    Private Const C_ReportClear As Integer = 9       'インポート時の処理区分
    Private Const C_仕入取引 As Integer = 36
    Private Const C_売上取引 As Integer = 34

    '-------------------------------------------------------------------------------
    ' 機能      : HINBANへの登録を行う
    ' 返り値    : 成功=True、失敗=False
    '-------------------------------------------------------------------------------
    ''' <summary>
    ''' HINBANへの登録
    ''' </summary>
    Public Function FncHinban_Insert配列() As Boolean

        '戻り値初期化...成功
        FncHinban_Insert配列 = True

        '登録SQL文作成
        Dim cmaHinban_Insert As New OracleCommand
        ' The True set above is always overwritten by the result of FncSQL_write_Exec_No, so the
        ' return value reports only whether the statement ran.
        Dim strSQL As String = ""

        'SQL文の設定
        strSQL = ""
        ' Only company, maker, product number, name, season, sales price, rank, registration date
        ' and the four audit columns come from the arrays; every other column gets a fixed value,
        ' 0 for the numeric ones and a single space for COLOR.
        strSQL = strSQL & " INSERT  INTO  HINBAN ( "
        strSQL = strSQL & "  KAISYA "
        strSQL = strSQL & " ,MAKER "
        strSQL = strSQL & " ,HINBAN "
        strSQL = strSQL & " ,NM "
        strSQL = strSQL & " ,KISETU "
        strSQL = strSQL & " ,ITEM "
        strSQL = strSQL & " ,KIKAKCD1 "
        strSQL = strSQL & " ,KIKAKCD2 "
        strSQL = strSQL & " ,KIKAKCD3 "
        strSQL = strSQL & " ,KIKAKCD4 "
        strSQL = strSQL & " ,KIKAKCD5 "
        strSQL = strSQL & " ,KIKAKCD6 "
        strSQL = strSQL & " ,HINKUBN1  "
        strSQL = strSQL & " ,HINKUBN2  "
        strSQL = strSQL & " ,LABELNO   "
        strSQL = strSQL & " ,UKIN "
        strSQL = strSQL & " ,GENKA "
        strSQL = strSQL & " ,PRES "
        strSQL = strSQL & " ,ITAK "
        strSQL = strSQL & " ,COLOR "
        strSQL = strSQL & " ,TEIKA "
        strSQL = strSQL & " ,SIZEPAT "
        strSQL = strSQL & " ,SETDATE "
        strSQL = strSQL & " ,HENDATE "
        strSQL = strSQL & " ,KOSDATE "
        strSQL = strSQL & " ,KOSTIME "
        strSQL = strSQL & " ,TNMTNO "
        strSQL = strSQL & " ,PGMID "
        strSQL = strSQL & "  )  VALUES  ( "
        strSQL = strSQL & "  :KAISYA "
        strSQL = strSQL & " ,:MAKER "
        strSQL = strSQL & " ,:HINBAN "
        strSQL = strSQL & " ,:NM "
        strSQL = strSQL & " ,:KISETU "
        ' These ten zeros fill ITEM, KIKAKCD1 to KIKAKCD6, HINKUBN1, HINKUBN2 and LABELNO in that
        ' order, so the column list and the VALUES list must be changed together.
        strSQL = strSQL & " ,0 "
        strSQL = strSQL & " ,0 "
        strSQL = strSQL & " ,0 "
        strSQL = strSQL & " ,0 "
        strSQL = strSQL & " ,0 "
        strSQL = strSQL & " ,0 "
        strSQL = strSQL & " ,0 "
        strSQL = strSQL & " ,0 "
        strSQL = strSQL & " ,0 "
        strSQL = strSQL & " ,0 "
        strSQL = strSQL & " ,:UKIN "
        ' The zeros here and on the next line fill GENKA and PRES.
        strSQL = strSQL & " ,0 "
        strSQL = strSQL & " ,0 "
        ' Filled from paraITAK; Oracle.DataAccess binds by position unless BindByName is set, so
        ' the placeholder name does not have to match the parameter name.
        strSQL = strSQL & " ,:ITAKE "
        ' COLOR gets a single space rather than 0; TEIKA and SIZEPAT follow as 0.
        strSQL = strSQL & " ,' ' "
        strSQL = strSQL & " ,0 "
        strSQL = strSQL & " ,0 "
        strSQL = strSQL & " ,:SETDATE "
        ' HENDATE is set to 0 on insert.
        strSQL = strSQL & " ,0 "
        strSQL = strSQL & " ,:KOSDATE "
        strSQL = strSQL & " ,:KOSTIME "
        strSQL = strSQL & " ,:TNMTNO "
        strSQL = strSQL & " ,:PGMID "
        strSQL = strSQL & " )"

        'SQL文( SQL )
        Dim paraKAISYA As New OracleParameter("KAISYA", OracleDbType.Int32)     '会社コード
        ' Each parameter type matches its array: Int32 for Integer arrays, Decimal for prices,
        ' Varchar2 for text.
        Dim paraMAKER As New OracleParameter("MAKER", OracleDbType.Int32)       'メーカー
        Dim paraHINBAN As New OracleParameter("HINBAN", OracleDbType.Varchar2)         'ハイフン付品番
        Dim paraNM As New OracleParameter("NM", OracleDbType.Varchar2)           '名称
        Dim paraKISETU As New OracleParameter("KISETU", OracleDbType.Int32)      '季節
        Dim paraUKIN As New OracleParameter("UKIN", OracleDbType.Decimal)           '売上単価
        Dim paraITAK As New OracleParameter("ITAK", OracleDbType.Int32)          '委託(RANK)
        Dim paraSETDATE As New OracleParameter("SETDATE", OracleDbType.Int32)     '品番登録日
        Dim paraKOSDATE As New OracleParameter("KOSDATE", OracleDbType.Int32)     '更新日
        Dim paraKOSTIME As New OracleParameter("KOSTIME", OracleDbType.Int32)     '更新時間
        Dim paraTNMTNO As New OracleParameter("TNMTNO", OracleDbType.Int32)      '更新時端末
        Dim paraPGMID As New OracleParameter("PGMID", OracleDbType.Varchar2)       '更新時プログラムＩＤ

        '入力ﾊﾟﾗﾒｰﾀの設定
        paraKAISYA.Direction = ParameterDirection.Input
        paraMAKER.Direction = ParameterDirection.Input
        paraHINBAN.Direction = ParameterDirection.Input
        paraNM.Direction = ParameterDirection.Input
        paraKISETU.Direction = ParameterDirection.Input
        paraUKIN.Direction = ParameterDirection.Input
        paraITAK.Direction = ParameterDirection.Input
        paraSETDATE.Direction = ParameterDirection.Input
        paraKOSDATE.Direction = ParameterDirection.Input
        paraKOSTIME.Direction = ParameterDirection.Input
        paraTNMTNO.Direction = ParameterDirection.Input
        paraPGMID.Direction = ParameterDirection.Input

        '抽出ﾊﾟﾗﾒﾀ設定
        paraKAISYA.Value = mintKAISYA
        paraMAKER.Value = mintMAKER
        paraHINBAN.Value = mstrHINBAN
        paraNM.Value = mstrNM
        paraKISETU.Value = mintKISETU
        paraUKIN.Value = mdecUKIN
        paraITAK.Value = mintITAK
        paraSETDATE.Value = mintSETDATE
        paraKOSDATE.Value = mintKOSDATE
        paraKOSTIME.Value = mintKOSTIME
        paraTNMTNO.Value = mintTNMTNO
        paraPGMID.Value = mstrPGMID

        ' The Add order sets binding order and must follow the placeholders in strSQL: KAISYA,
        ' MAKER, HINBAN, NM, KISETU, UKIN, ITAKE, SETDATE, KOSDATE, KOSTIME, TNMTNO, PGMID.
        With cmaHinban_Insert
            '固定抽出項目
            .Parameters.Add(paraKAISYA)
            .Parameters.Add(paraMAKER)
            .Parameters.Add(paraHINBAN)
            .Parameters.Add(paraNM)
            .Parameters.Add(paraKISETU)
            .Parameters.Add(paraUKIN)
            .Parameters.Add(paraITAK)
            .Parameters.Add(paraSETDATE)
            .Parameters.Add(paraKOSDATE)
            .Parameters.Add(paraKOSTIME)
            .Parameters.Add(paraTNMTNO)
            .Parameters.Add(paraPGMID)
        End With

        '登録SQL実行処理 
        FncHinban_Insert配列 = FncSQL_write_Exec_No(cmaHinban_Insert, strSQL)

        ' メモリー解放
        cmaHinban_Insert = Nothing

    End Function

    '-------------------------------------------------------------------------------
    ' 機能      : LastSiireへの登録
    ' 返り値    : 成功=True、失敗=False
    '-------------------------------------------------------------------------------
    ''' <summary>
    ''' LastSiireへの登録
    ''' </summary>
    Public Function FncLasrSiire_Insert配列() As Boolean


        '戻り値初期化...成功
        FncLasrSiire_Insert配列 = True

        '登録SQL文作成
        Dim cmaLastSiire_Insert As New OracleCommand
        Dim strSQL As String = ""

        'SQL文の設定
        strSQL = ""
        ' Every LASTSIIRE column comes from the arrays, one row per index; FncLastSiire_Delete配列
        ' removes these rows by company, store, JAN and LDATE.
        strSQL = strSQL & " INSERT  INTO  LASTSIIRE ( "
        strSQL = strSQL & "  KAISYA "
        strSQL = strSQL & " ,TENPO "
        strSQL = strSQL & " ,JAN "
        strSQL = strSQL & " ,LDATE "
        strSQL = strSQL & " ,SIIRE "
        strSQL = strSQL & " ,DKIN "
        strSQL = strSQL & " ,DKINS "
        strSQL = strSQL & " ,UKIN "
        strSQL = strSQL & " ,UKINS "
        strSQL = strSQL & " ,KOSDATE "
        strSQL = strSQL & " ,KOSTIME "
        strSQL = strSQL & " ,TNMTNO "
        strSQL = strSQL & " ,PGMID "
        strSQL = strSQL & "  )  VALUES  ( "
        strSQL = strSQL & "  :KAISYA "
        strSQL = strSQL & " ,:TENPO "
        strSQL = strSQL & " ,:JAN "
        ' LDATE takes mintDATE, not the update date mintKOSDATE.
        strSQL = strSQL & " ,:LDATE "
        strSQL = strSQL & " ,:SIIRE "
        strSQL = strSQL & " ,:DKIN "
        strSQL = strSQL & " ,:DKINS "
        strSQL = strSQL & " ,:UKIN "
        strSQL = strSQL & " ,:UKINS "
        strSQL = strSQL & " ,:KOSDATE "
        strSQL = strSQL & " ,:KOSTIME "
        strSQL = strSQL & " ,:TNMTNO "
        strSQL = strSQL & " ,:PGMID "
        strSQL = strSQL & " )"

        'SQL文( SQL )
        Dim paraKAISYA As New OracleParameter("KAISYA", OracleDbType.Int32)      '会社コード
        Dim paraTENPO As New OracleParameter("TENPO", OracleDbType.Int32)        '店舗ｺｰﾄﾞ
        Dim paraJAN As New OracleParameter("JAN", OracleDbType.Int64)                'JANｺｰﾄﾞ
        Dim paraLDATE As New OracleParameter("LDATE", OracleDbType.Int32)        '日付
        Dim paraSIIRE As New OracleParameter("SIIRE", OracleDbType.Int32)        '仕入先コード
        ' These parameters are declared in a different order from the placeholders; only the Add
        ' order below decides which value lands in which column.
        Dim paraUKINS As New OracleParameter("UKINS", OracleDbType.Decimal)         '売上値入
        Dim paraUKIN As New OracleParameter("UKIN", OracleDbType.Decimal)           '売上単価
        Dim paraDKINS As New OracleParameter("DKINS", OracleDbType.Decimal)         '現在値入
        Dim paraDKIN As New OracleParameter("DKIN", OracleDbType.Decimal)           '営業原価
        Dim paraKOSDATE As New OracleParameter("KOSDATE", OracleDbType.Int32)        '更新日
        Dim paraKOSTIME As New OracleParameter("KOSTIME", OracleDbType.Int32)        '更新時間
        Dim paraTNMTNO As New OracleParameter("TNMTNO", OracleDbType.Int32)        '更新時端末
        Dim paraPGMID As New OracleParameter("PGMID", OracleDbType.Varchar2)       '更新時プログラムＩＤ

        '入力ﾊﾟﾗﾒｰﾀの設定
        paraKAISYA.Direction = ParameterDirection.Input
        paraTENPO.Direction = ParameterDirection.Input
        paraJAN.Direction = ParameterDirection.Input
        paraLDATE.Direction = ParameterDirection.Input
        paraSIIRE.Direction = ParameterDirection.Input
        paraUKINS.Direction = ParameterDirection.Input
        paraUKIN.Direction = ParameterDirection.Input
        paraDKINS.Direction = ParameterDirection.Input
        paraDKIN.Direction = ParameterDirection.Input
        paraKOSDATE.Direction = ParameterDirection.Input
        paraKOSTIME.Direction = ParameterDirection.Input
        paraTNMTNO.Direction = ParameterDirection.Input
        paraPGMID.Direction = ParameterDirection.Input

        '抽出ﾊﾟﾗﾒﾀ設定
        paraKAISYA.Value = mintKAISYA
        paraTENPO.Value = mintTENPO
        ' JAN comes from mlngCD, not mlngSCD.
        paraJAN.Value = mlngCD
        paraLDATE.Value = mintDATE
        paraSIIRE.Value = mintSIIRE
        paraUKINS.Value = mdecUKINS
        paraUKIN.Value = mdecUKIN
        paraDKINS.Value = mdecDKINS
        paraDKIN.Value = mdecDKIN
        paraKOSDATE.Value = mintKOSDATE
        paraKOSTIME.Value = mintKOSTIME
        paraTNMTNO.Value = mintTNMTNO
        paraPGMID.Value = mstrPGMID

        ' Added as DKIN, DKINS, UKIN, UKINS to follow the VALUES list rather than the declaration
        ' order; since all four are Decimal, swapping two Adds would raise no error but would
        ' store prices in the wrong columns.
        With cmaLastSiire_Insert
            '固定抽出項目
            .Parameters.Add(paraKAISYA)
            .Parameters.Add(paraTENPO)
            .Parameters.Add(paraJAN)
            .Parameters.Add(paraLDATE)
            .Parameters.Add(paraSIIRE)
            .Parameters.Add(paraDKIN)
            .Parameters.Add(paraDKINS)
            .Parameters.Add(paraUKIN)
            .Parameters.Add(paraUKINS)
            .Parameters.Add(paraKOSDATE)
            .Parameters.Add(paraKOSTIME)
            .Parameters.Add(paraTNMTNO)
            .Parameters.Add(paraPGMID)
        End With

        '登録SQL実行処理 
        FncLasrSiire_Insert配列 = FncSQL_write_Exec_No(cmaLastSiire_Insert, strSQL)

        ' メモリー解放
        cmaLastSiire_Insert = Nothing

    End Function

    '-------------------------------------------------------------------------------
    ' 機能      : LastSiireの削除を行う
    ' 返り値    : 成功=True、失敗=False
    '-------------------------------------------------------------------------------
    ''' <summary>
    ''' LastSiireの削除
    ''' </summary>
    Public Function FncLastSiire_Delete配列() As Boolean

        '戻り値初期化...成功
        FncLastSiire_Delete配列 = True

        '削除SQL文作成
        Dim cmaLastSiire_Delete As New OracleCommand
        Dim strSQL As String = ""

        'SQL文の設定
        strSQL = ""
        ' Deletes, for each index, the LASTSIIRE rows matching company, store, JAN and date; an
        ' index with no matching row deletes nothing and does not make the call fail.
        strSQL = strSQL & "DELETE FROM LASTSIIRE "
        strSQL = strSQL & " WHERE"
        strSQL = strSQL & "     KAISYA= :KAISYA "
        strSQL = strSQL & " AND TENPO= :TENPO "
        strSQL = strSQL & " AND JAN= :JAN "
        strSQL = strSQL & " AND LDATE= :LDATE "

        'SQL文( SQL )
        Dim paraKAISYA As New OracleParameter("KAISYA", OracleDbType.Int32)        '会社コード
        Dim paraTENPO As New OracleParameter("TENPO", OracleDbType.Int32)          '店舗ｺｰﾄﾞ
        Dim paraJAN As New OracleParameter("JAN", OracleDbType.Int64)                  'JANｺｰﾄﾞ
        Dim paraLDATE As New OracleParameter("LDATE", OracleDbType.Int32)          '日付
        Dim paraSIIRE As New OracleParameter("SIIRE", OracleDbType.Int32)          '仕入先コード

        '入力ﾊﾟﾗﾒｰﾀの設定
        paraKAISYA.Direction = ParameterDirection.Input
        paraTENPO.Direction = ParameterDirection.Input
        paraJAN.Direction = ParameterDirection.Input
        paraLDATE.Direction = ParameterDirection.Input
        paraSIIRE.Direction = ParameterDirection.Input

        '抽出ﾊﾟﾗﾒﾀ設定
        paraKAISYA.Value = mintKAISYA
        paraTENPO.Value = mintTENPO
        paraJAN.Value = mlngCD
        paraLDATE.Value = mintDATE
        paraSIIRE.Value = mintSIIRE

        ' Only the four key parameters are added, one for each WHERE placeholder and in the same
        ' order.
        With cmaLastSiire_Delete
            '固定抽出項目
            .Parameters.Add(paraKAISYA)
            .Parameters.Add(paraTENPO)
            .Parameters.Add(paraJAN)
            .Parameters.Add(paraLDATE)

        End With

        '登録SQL実行処理 
        FncLastSiire_Delete配列 = FncSQL_write_Exec_No(cmaLastSiire_Delete, strSQL)

        ' メモリー解放
        cmaLastSiire_Delete = Nothing

    End Function


    '-------------------------------------------------------------------------------
    ' 機能      : 更新系SQL実行＆例外処理設定
    ' 返り値    : True:正常終了 False:異常終了
    '-------------------------------------------------------------------------------
    ''' <summary>
    ''' 更新系SQL実行＆例外処理設定
    ''' </summary>
    Public Function FncSQL_write_Exec_No(ByVal mcmdMATE As OracleCommand, ByVal strSQL As String) As Boolean

        ' Runs one write statement for all gintMax rows under mtrnOracle. mcnnMate must be open
        ' and mtrnOracle begun on it before the call. Returns True once the statement runs without
        ' an exception; the affected-row count is not checked.
        ' A failure on any array element fails the whole statement. With gintMax = 3 and row 2
        ' rejected, rows 0 and 1 are not kept either.
        Try
            'SQL文設定
            With mcmdMATE
                ' Callers supply only the parameters; the text, connection and batch size are set
                ' here, in one place for every write method.
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = mcnnMate
                ' This makes the single ExecuteNonQuery run once per array index, 0 to gintMax-1.
                .ArrayBindCount = gintMax
            End With

            ' Attaching mtrnOracle keeps every write in the caller's transaction, so writes from
            ' several methods commit or roll back together.
            mcmdMATE.Transaction = mtrnOracle '2013/01/30　トランザクション追加

            '実行
            mcmdMATE.ExecuteNonQuery()                 'SQL文実行

            Return True

        Catch ex As Exception
            'Rollback
            mtrnOracle.Rollback() '2013/01/30　ロールバック追加
            ' After the rollback above, earlier writes in the same transaction that returned True
            ' are undone as well. Only the program ID and SQL text are logged; the exception and
            ' the bound values are not.
            If gblnAutoRun = False Then
                mobjcommDB.psbログ出力ERR(gstrPGMID, strSQL, Nothing)
            Else
                mobjcommDB.psbログ出力ERR_LOG(gstrPGMID, strSQL, Nothing)
            End If
            ' False means the statement failed and the transaction is already rolled back.
            Return False
        End Try
    End Function

    '-------------------------------------------------------------------------------
    ' 機能      : 参照系SQL実行＆例外処理設定
    ' 返り値    : True:正常終了 False:異常終了
    '-------------------------------------------------------------------------------
    ''' <summary>
    ''' 参照系SQL実行＆例外処理設定
    ''' </summary>
    Public Function FncSQL_Read_Exec_Table(ByVal mcmdMATE As OracleCommand, ByVal mdrdMate As OracleDataReader, ByVal strSQL As String, ByRef dtbTable As DataTable) As Boolean

        ' Runs a query and loads its rows into dtbTable; unlike the write path it does not attach
        ' mtrnOracle and does not roll back on failure.
        FncSQL_Read_Exec_Table = True

        Try
            'SQL文設定
            With mcmdMATE
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = mcnnMate
                ' ArrayBindCount comes from gintMax here too, so any parameters the caller binds
                ' are arrays of values, as in the write methods.
                .ArrayBindCount = gintMax
            End With

            'SQL実行
            mdrdMate = mcmdMATE.ExecuteReader()

            '実行(データアダプタに設定)
            dtbTable.Clear()
            ' Clear runs first, so the table holds only this query's rows; OverwriteChanges
            ' replaces rows whose primary key matches with the reader's values. If dtbTable is
            ' Nothing, Clear throws and the method logs and returns False.
            dtbTable.Load(mdrdMate, LoadOption.OverwriteChanges)

            FncSQL_Read_Exec_Table = True

        Catch ex As Exception
            ' Logging follows the write path, choosing the call by gblnAutoRun.
            If gblnAutoRun = False Then
                mobjcommDB.psbログ出力ERR(gstrPGMID, strSQL, Nothing)
            Else
                mobjcommDB.psbログ出力ERR_LOG(gstrPGMID, strSQL, Nothing)
            End If
            FncSQL_Read_Exec_Table = False
        End Try
        ' mdrdMate is ByVal, so the opened reader never reaches the caller and is closed here on
        ' both paths; if ExecuteReader failed, the variable still holds whatever the caller
        ' passed, and that reader is the one closed.
        If mdrdMate IsNot Nothing Then
            mdrdMate.Close()
        End If

    End Function

    '-------------------------------------------------------------------------------
    ' 機能      : SSyohn の削除を行う
    ' 返り値    : 成功=True、失敗=False
    '-------------------------------------------------------------------------------
    ''' <summary>
    ''' SSyohn の削除を行う
    ''' </summary>
    Public Function FncSSyohn_Delete配列() As Boolean

        '戻り値初期化...成功
        FncSSyohn_Delete配列 = True

        '削除SQL文作成
        Dim cmaSSYOHN_Delete As New OracleCommand
        Dim strSQL As String = ""

        'SQL文の設定
        strSQL = ""
        ' Deletes, for each index, the SSYOHN row for that company, store and code; the product
        ' code column is CD, filled from mlngCD through the :JAN placeholder.
        strSQL = strSQL & "DELETE FROM SSYOHN "
        strSQL = strSQL & " WHERE"
        strSQL = strSQL & "     KAISYA= :KAISYA "
        strSQL = strSQL & " AND TENPO= :TENPO "
        strSQL = strSQL & " AND CD= :JAN "


        'SQL文( SQL )
        Dim paraKAISYA As New OracleParameter("KAISYA", OracleDbType.Int32)        '会社
        Dim paraTENPO As New OracleParameter("TENPO", OracleDbType.Int32)         '店舗ｺｰﾄﾞ
        Dim paraJAN As New OracleParameter("JAN", OracleDbType.Int64)                  'JANｺｰﾄﾞ

        '入力ﾊﾟﾗﾒｰﾀの設定
        paraKAISYA.Direction = ParameterDirection.Input
        paraTENPO.Direction = ParameterDirection.Input
        paraJAN.Direction = ParameterDirection.Input


        '抽出ﾊﾟﾗﾒﾀ設定
        paraKAISYA.Value = mintKAISYA
        paraTENPO.Value = mintTENPO
        paraJAN.Value = mlngCD


        ' Three parameters in WHERE order: KAISYA, TENPO, then JAN for CD.
        With cmaSSYOHN_Delete
            '固定抽出項目
            .Parameters.Add(paraKAISYA)
            .Parameters.Add(paraTENPO)
            .Parameters.Add(paraJAN)

        End With

        '登録SQL実行処理 
        FncSSyohn_Delete配列 = FncSQL_write_Exec_No(cmaSSYOHN_Delete, strSQL)

        ' メモリー解放
        cmaSSYOHN_Delete = Nothing

    End Function


End Class
