Imports Oracle.DataAccess.Client

Partial Public Class mclsSYOHN配列
    '========================================================================================
    'クラス：mclsSYOHN配列
    '処理　：SYOHNテーブルアクセスメソッド
    '========================================================================================

    '========================================================================================
    'UPDATE操作
    '========================================================================================
    '機能:  update文字列を生成する
    '引数:  なし
    '戻値:  true:正常終了false:エラー終了
    '機能説明:
    '   mbln有効フラグが"true"のフィールドはset文として生成する
    '========================================================================================
    Public Function FncSyohn_UpDate配列() As Boolean
        ' Builds and runs one UPDATE on SYOHN for the row matched by KAISYA, TENPO and CD. Only
        ' columns whose mbln有効 flag is True are written, plus the audit columns, which are written
        ' on every call. The result of the execution helper is returned unchanged.
        Dim blnRet As Boolean                           'メソッド戻り値
        '変数初期化
        blnRet = True

        'コマンドオブジェクトの生成
        Dim objCommand As OracleCommand = New OracleCommand
        ' strSQL collects the whole statement text. It is handed to FncSQL_write_Exec_No together
        ' with objCommand at the end. CommandText is never assigned in this method, so this string
        ' reaches the database only through that call.
        Dim strSQL As String = ""

        'SQL分の生成
        '主キーフィールドは条件、非主キーは更新とする
        strSQL = ""
        ' The SET list and the parameter list below are built from the same flags in the same
        ' order. ODP.NET binds parameters by position unless BindByName is set, and it is not set
        ' here. So the Nth placeholder in this text takes the Nth parameter added to the command,
        ' whatever the parameter's name.
        strSQL &= "UPDATE SYOHN SET"
        ' Each optional fragment starts with a space and ends with a comma. The audit columns
        ' after the last fragment always close the list, so the text stays valid SQL whichever
        ' flags are set, including none.
        If mbln有効(4) Then strSQL &= " SCD= :SCD,"
        ' Each flag decides only its own clause, and the flags do not depend on one another, so
        ' any subset of these columns can be written in one call. A column whose flag is False is
        ' not named in the statement at all, so its stored value stays as it is.
        If mbln有効(5) Then strSQL &= " NM= :NM,"
        If mbln有効(6) Then strSQL &= " KANA= :KANA,"
        If mbln有効(7) Then strSQL &= " KIKAKU= :KIKAKU,"
        ' BUMON, MAKER, CLASS and REPOT are whole-number columns. Their parameters further down
        ' are Int32, so values above 2,147,483,647 cannot be bound for them.
        If mbln有効(8) Then strSQL &= " BUMON= :BUMON,"
        If mbln有効(9) Then strSQL &= " MAKER= :MAKER,"
        If mbln有効(10) Then strSQL &= " CLASS= :CLASS,"
        If mbln有効(11) Then strSQL &= " REPOT= :REPOT,"
        If mbln有効(12) Then strSQL &= " HINBAN= :HINBAN,"
        If mbln有効(13) Then strSQL &= " COLOR= :COLOR,"
        If mbln有効(14) Then strSQL &= " SSIZE= :SSIZE,"
        If mbln有効(15) Then strSQL &= " URITAX= :URITAX,"
        If mbln有効(16) Then strSQL &= " SIRTAX= :SIRTAX,"
        If mbln有効(17) Then strSQL &= " ITAK= :ITAK,"
        If mbln有効(18) Then strSQL &= " SETKUB= :SETKUB,"
        If mbln有効(19) Then strSQL &= " NKUBN1= :NKUBN1,"
        If mbln有効(20) Then strSQL &= " NKUBN2= :NKUBN2,"
        ' The extra spaces before the equals sign here and in the TEIKA clause are ignored by
        ' Oracle. They change neither the column named nor the position of the placeholder.
        If mbln有効(21) Then strSQL &= " PBAISU  = :PBAISU,"
        If mbln有効(22) Then strSQL &= " MIX= :MIX,"
        If mbln有効(23) Then strSQL &= " TANABAN= :TANABAN,"
        If mbln有効(24) Then strSQL &= " TANTO= :TANTO,"
        If mbln有効(25) Then strSQL &= " SYUKYU= :TANTO,"
        If mbln有効(26) Then strSQL &= " DOSUU= :DOSUU,"
        If mbln有効(27) Then strSQL &= " YOURYOU= :YOURYOU,"
        If mbln有効(28) Then strSQL &= " IRISUU= :IRISUU,"
        If mbln有効(29) Then strSQL &= " TANI= :TANI,"
        If mbln有効(30) Then strSQL &= " TEIKA  = :TEIKA,"
        If mbln有効(31) Then strSQL &= " IDKIN= :IDKIN,"
        If mbln有効(32) Then strSQL &= " SIIRE= :SIIRE,"
        ' Flag 33 is the last literal index before the first named constant. The next literal
        ' index tested is 35, and the constant clauses between them keep their place in both
        ' blocks.
        If mbln有効(33) Then strSQL &= " UKINS= :UKINS,"
        ' The flag here is a named constant, not a literal. The matching Parameters.Add below must
        ' use the same constant so that the clause and its parameter appear or vanish together.
        If mbln有効(C_売上取引) Then strSQL &= " UKIN= :UKIN,"
        ' The DKINS clause for flag 35 sits between the two clauses driven by named constants. It
        ' must stay between them here and in the Parameters block, or every value after it moves
        ' by one position.
        If mbln有効(35) Then strSQL &= " DKINS= :DKINS,"
        If mbln有効(C_仕入取引) Then strSQL &= " DKIN= :DKINS,"
        If mbln有効(37) Then strSQL &= " TUKINS= :TUKINS,"
        If mbln有効(38) Then strSQL &= " TUKIN= :TUKIN,"
        If mbln有効(39) Then strSQL &= " TDKINS= :TDKINS,"
        If mbln有効(40) Then strSQL &= " TDKIN= :TDKINS,"
        If mbln有効(41) Then strSQL &= " SIIRE1= :SIIRE1,"
        If mbln有効(42) Then strSQL &= " UKINS1= :UKINS1,"
        If mbln有効(43) Then strSQL &= " UKIN1= :UKIN1,"
        If mbln有効(44) Then strSQL &= " DKINS1= :DKINS1,"
        If mbln有効(45) Then strSQL &= " DKIN1= :DKIN1,"
        If mbln有効(46) Then strSQL &= " SIIRE2= :SIIRE2,"
        If mbln有効(47) Then strSQL &= " UKINS2= :UKINS2,"
        If mbln有効(48) Then strSQL &= " UKIN2= :UKINS2,"
        If mbln有効(49) Then strSQL &= " DKINS2= :DKINS2,"
        If mbln有効(50) Then strSQL &= " DKIN2= :DKIN2,"
        ' Oracle folds unquoted identifiers to upper case, so the mixed-case spelling here names
        ' the same column as an all-capitals spelling would. Under positional binding the spelling
        ' of the placeholder plays no part in which value it receives.
        If mbln有効(51) Then strSQL &= " KUKIN1= :KUKIN1,"
        If mbln有効(52) Then strSQL &= " KUKIN2= :KUKIN2,"
        If mbln有効(53) Then strSQL &= " KUKIN3= :KUKIN3,"
        If mbln有効(54) Then strSQL &= " UDATE= :UDATE,"
        If mbln有効(55) Then strSQL &= " SSDATE= :SSDATE,"
        If mbln有効(56) Then strSQL &= " ESDATE= :ESDATE,"
        If mbln有効(57) Then strSQL &= " COLONO= :COLONO,"
        If mbln有効(58) Then strSQL &= " SIZENO= :SIZENO,"
        If mbln有効(59) Then strSQL &= " KISETU= :KISETU,"
        If mbln有効(60) Then strSQL &= " GENKA= :GENKA,"
        If mbln有効(61) Then strSQL &= " PRES= :PRES,"
        If mbln有効(62) Then strSQL &= " KIKAKCD1= :KIKAKCD1,"
        If mbln有効(63) Then strSQL &= " KIKAKCD2= :KIKAKCD2,"
        If mbln有効(64) Then strSQL &= " KIKAKCD3= :KIKAKCD3,"
        If mbln有効(65) Then strSQL &= " KIKAKCD4= :KIKAKCD4,"
        If mbln有効(66) Then strSQL &= " KIKAKCD5= :KIKAKCD5,"
        If mbln有効(67) Then strSQL &= " KIKAKCD6= :KIKAKCD6,"
        If mbln有効(68) Then strSQL &= " HINKUBN1= :HINKUBN1,"
        If mbln有効(69) Then strSQL &= " HINKUBN2= :HINKUBN2,"
        If mbln有効(70) Then strSQL &= " ZKOSU= :ZKOSU,"
        If mbln有効(71) Then strSQL &= " ZDKEI= :ZDKEI,"
        If mbln有効(72) Then strSQL &= " ZUKEI= :ZUKEI,"
        If mbln有効(73) Then strSQL &= " OPEN1= :OPEN1,"
        If mbln有効(74) Then strSQL &= " KINKYU= :KINKYU,"
        If mbln有効(75) Then strSQL &= " KDATE= :KDATE,"
        ' Flags 76 to 95 form ten pairs: an amount column followed by its S column. In every pair
        ' the plain column comes first, both here and in the Parameters block. Inserting a new
        ' pair anywhere in the run means inserting its two parameters at the same point there.
        If mbln有効(76) Then strSQL &= " HUKIN1= :HUKIN1,"
        If mbln有効(77) Then strSQL &= " HUKIN1S= :HUKIN1S,"
        If mbln有効(78) Then strSQL &= " HUKIN2= :HUKIN2,"
        If mbln有効(79) Then strSQL &= " HUKIN2S= :HUKIN2S,"
        If mbln有効(80) Then strSQL &= " HUKIN3= :HUKIN3,"
        If mbln有効(81) Then strSQL &= " HUKIN3S= :HUKIN3S,"
        If mbln有効(82) Then strSQL &= " HUKIN4= :HUKIN4,"
        If mbln有効(83) Then strSQL &= " HUKIN4S= :HUKIN4S,"
        If mbln有効(84) Then strSQL &= " HUKIN5= :HUKIN5,"
        If mbln有効(85) Then strSQL &= " HUKIN5S= :HUKIN5S,"
        If mbln有効(86) Then strSQL &= " HUKIN6= :HUKIN6,"
        If mbln有効(87) Then strSQL &= " HUKIN6S= :HUKIN6S,"
        If mbln有効(88) Then strSQL &= " HUKIN7= :HUKIN7,"
        If mbln有効(89) Then strSQL &= " HUKIN7S= :HUKIN7S,"
        If mbln有効(90) Then strSQL &= " HUKIN8= :HUKIN8,"
        If mbln有効(91) Then strSQL &= " HUKIn8S= :HUKIn8S,"
        If mbln有効(92) Then strSQL &= " HUKIN9= :HUKIN9,"
        If mbln有効(93) Then strSQL &= " HUKIN9S= :HUKIN9S,"
        If mbln有効(94) Then strSQL &= " HUKIN10= :HUKIN10,"
        If mbln有効(95) Then strSQL &= " HUKIN10S= :HUKIN10S,"
        If mbln有効(96) Then strSQL &= " HTDATE= :HTDATE,"
        If mbln有効(97) Then strSQL &= " SMDATE= :SMDATE,"
        If mbln有効(98) Then strSQL &= " MEMO= :MEMO,"
        If mbln有効(99) Then strSQL &= " NBRITU= :NBRITU,"
        ' HMINSUU and HMAXSUU are set independently. Nothing here checks one against the other, so
        ' a caller can write a minimum above the maximum.
        If mbln有効(100) Then strSQL &= " HMINSUU= :HMINSUU,"
        If mbln有効(101) Then strSQL &= " HMAXSUU= :HMAXSUU,"
        If mbln有効(102) Then strSQL &= " GAZOU= :GAZOU,"
        If mbln有効(103) Then strSQL &= " HINBAN_N= :HINBAN_N,"
        If mbln有効(104) Then strSQL &= " COLOR_N= :COLOR_N,"
        If mbln有効(105) Then strSQL &= " HKOSU= :HKOSU,"
        If mbln有効(106) Then strSQL &= " HCDATE= :HCDATE,"
        If mbln有効(107) Then strSQL &= " BHDATE= :BHDATE,"
        If mbln有効(108) Then strSQL &= " MENKUBN= :MENKUBN,"
        ' Flag indexes 109 to 120, 122 and 125 to 137 have no clause here, so those flags have no
        ' effect on this UPDATE.
        If mbln有効(121) Then strSQL &= " FPOINT= :FPOINT,"
        ' Flag 122 is never tested, so MEMO2 follows FPOINT directly. Setting flag 122 leaves this
        ' statement unchanged.
        If mbln有効(123) Then strSQL &= " MEMO2= :MEMO2,"
        If mbln有効(124) Then strSQL &= " MEMO3= :MEMO3,"
        ' Flags 138 to 146 close the optional list. Whichever of them is the last flag set, its
        ' trailing comma is followed by the HENDATE clause, never by WHERE, so the list never ends
        ' in a bare comma.
        If mbln有効(138) Then strSQL &= " TAXNO_D = :TAXNO_D,"
        If mbln有効(139) Then strSQL &= " TAXNO = :TAXNO,"
        If mbln有効(140) Then strSQL &= " TAXNO2 = :TAXNO2,"
        If mbln有効(141) Then strSQL &= " UKINS_K2 = :UKINS_K2,"
        If mbln有効(142) Then strSQL &= " UKIN_K2 = :UKIN_K2,"
        If mbln有効(143) Then strSQL &= " UKINS1_K2 = :UKINS1_K2,"
        If mbln有効(144) Then strSQL &= " UKIN1_K2 = :UKIN1_K2,"
        If mbln有効(145) Then strSQL &= " UKINS2_K2 = :UKINS2_K2,"
        ' There are 117 flagged lines in this list: 30 for flags 4 to 33, the two named constants,
        ' flag 35, 72 for flags 37 to 108, three for 121, 123 and 124, and nine for 138 to 146.
        ' With all of them True, 117 SET clauses appear here. The five audit columns and three
        ' keys then bring the placeholder count to 125.
        If mbln有効(146) Then strSQL &= " UKIN2_K2 = :UKIN2_K2,"

        ' The audit columns are updated on every call, even when no flag is set. With no flags,
        ' the statement touches only these five columns.
        strSQL &= " HENDATE= :HENDATE,"
        ' KOSDATE and KOSTIME follow HENDATE in a fixed order. The unconditional Parameters.Add
        ' calls near the end must keep that same order: HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID.
        strSQL &= " KOSDATE= :KOSDATE,"
        strSQL &= " KOSTIME= :KOSTIME,"
        ' This fragment ends with a comma and a space, and the PGMID fragment begins with a space.
        ' The joined text therefore reads "TNMTNO= :TNMTNO,  PGMID= :PGMID" and stays well formed.
        strSQL &= " TNMTNO= :TNMTNO, " '追加
        ' PGMID is the last SET column and so takes no trailing comma. Any column added after it
        ' must move the comma, and its parameter must be added at the matching position.
        strSQL &= " PGMID= :PGMID "
        ' The key columns come after every SET placeholder, so their parameters must be added
        ' last, in the order KAISYA, TENPO, CD.
        strSQL &= " WHERE"
        ' The UPDATE changes every row that matches all three key columns. If none matches, Oracle
        ' changes no rows and raises no error. What the execution helper returns in that case
        ' depends on FncSQL_write_Exec_No.
        strSQL &= "     KAISYA= :KAISYA "
        ' TENPO is the second key placeholder, so it takes the second-to-last parameter added,
        ' pram_TENPO.
        strSQL &= " AND TENPO= :TENPO "
        ' This is the final placeholder in the statement, so it takes the final parameter added,
        ' pram_CD, which carries mlngCD.
        strSQL &= " AND CD= :JAN "

        '全てのフィールドに対するパラメータを作成
        With objCommand   'メイン処理
            '検索条件パラメータ
            Dim pram_KAISYA As New OracleParameter("KAISYA", OracleDbType.Int32)
            ' KAISYA and TENPO are bound as Int32, so their values must lie between -2,147,483,648
            ' and 2,147,483,647. Their values come from mintKAISYA and mintTENPO further down.
            Dim pram_TENPO As New OracleParameter("TENPO", OracleDbType.Int32)
            ' The code values use Int64 because they can exceed Int32's maximum of 2,147,483,647.
            ' A 13-digit code, for example, does not fit in Int32.
            Dim pram_CD As New OracleParameter("CD", OracleDbType.Int64)
            '非検索条件パラメータ
            Dim pram_scd As New OracleParameter("SCD", OracleDbType.Int64)
            ' One parameter object is created for every column on every call. Only those added to
            ' the command further down are sent. Declaring a parameter here does not bind it.
            Dim pram_nm As New OracleParameter("NM", OracleDbType.Varchar2)
            ' In this block, text columns use Varchar2, whole-number codes and dates use Int32,
            ' and quantities and amounts mostly use Decimal. Each type here should match the
            ' member assigned to the parameter in the value block below.
            Dim pram_kana As New OracleParameter("KANA", OracleDbType.Varchar2)
            Dim pram_kikaku As New OracleParameter("KIKAKU", OracleDbType.Varchar2)
            Dim pram_bumon As New OracleParameter("BUMON", OracleDbType.Int32)
            Dim pram_maker As New OracleParameter("MAKER", OracleDbType.Int32)
            Dim pram_class As New OracleParameter("CLASS", OracleDbType.Int32)
            Dim pram_repot As New OracleParameter("REPOT", OracleDbType.Int32)
            Dim pram_hinban As New OracleParameter("HINBAN", OracleDbType.Varchar2)
            Dim pram_color As New OracleParameter("COLOR", OracleDbType.Varchar2)
            Dim pram_ssize As New OracleParameter("SSIZE", OracleDbType.Varchar2)
            Dim pram_uritax As New OracleParameter("URITAX", OracleDbType.Int32)
            Dim pram_sirtax As New OracleParameter("SIRTAX", OracleDbType.Int32)
            Dim pram_itak As New OracleParameter("ITAK", OracleDbType.Int32)
            Dim pram_setkub As New OracleParameter("SETKUB", OracleDbType.Int32)
            Dim pram_nkubn1 As New OracleParameter("NKUBN1", OracleDbType.Int32)
            Dim pram_nkubn2 As New OracleParameter("NKUBN2", OracleDbType.Int32)
            Dim pram_pbaisu As New OracleParameter("PBAISU", OracleDbType.Int32)
            Dim pram_mix As New OracleParameter("MIX", OracleDbType.Int32)
            Dim pram_tanaban As New OracleParameter("TANABAN", OracleDbType.Int32)
            ' TANTO is bound as Int64 and filled from mlngTANTO. It shares the wider range used
            ' for SCD and CD.
            Dim pram_tanto As New OracleParameter("TANTO", OracleDbType.Int64)
            Dim pram_syukyu As New OracleParameter("SYUKYU", OracleDbType.Int32)
            ' DOSUU, YOURYOU and IRISUU are Decimal, so fractional values reach the database
            ' without being rounded to whole numbers by the parameter type.
            Dim pram_dosuu As New OracleParameter("DOSUU", OracleDbType.Decimal)
            Dim pram_youryou As New OracleParameter("YOURYOU", OracleDbType.Decimal)
            Dim pram_irisuu As New OracleParameter("IRISUU", OracleDbType.Decimal)
            Dim pram_tani As New OracleParameter("TANI", OracleDbType.Int32)
            Dim pram_teika As New OracleParameter("TEIKA", OracleDbType.Decimal)
            Dim pram_idkin As New OracleParameter("IDKIN", OracleDbType.Decimal)
            Dim pram_siire As New OracleParameter("SIIRE", OracleDbType.Int32)
            Dim pram_ukins As New OracleParameter("UKINS", OracleDbType.Decimal)
            Dim pram_ukin As New OracleParameter("UKIN", OracleDbType.Decimal)
            Dim pram_dkins As New OracleParameter("DKINS", OracleDbType.Decimal)
            Dim pram_dkin As New OracleParameter("DKIN", OracleDbType.Decimal)
            Dim pram_tukins As New OracleParameter("TUKINS", OracleDbType.Decimal)
            Dim pram_tukin As New OracleParameter("TUKIN", OracleDbType.Decimal)
            Dim pram_tdkins As New OracleParameter("TDKINS", OracleDbType.Decimal)
            Dim pram_tdkin As New OracleParameter("TDKIN", OracleDbType.Decimal)
            Dim pram_siire1 As New OracleParameter("SIIRE1", OracleDbType.Int32)
            Dim pram_ukins1 As New OracleParameter("UKINS1", OracleDbType.Decimal)
            Dim pram_ukin1 As New OracleParameter("UKIN1", OracleDbType.Decimal)
            Dim pram_dkins1 As New OracleParameter("DKINS1", OracleDbType.Decimal)
            Dim pram_dkin1 As New OracleParameter("DKIN1", OracleDbType.Decimal)
            Dim pram_siire2 As New OracleParameter("SIIRE2", OracleDbType.Int32)
            Dim pram_ukins2 As New OracleParameter("UKINS2", OracleDbType.Decimal)
            Dim pram_ukin2 As New OracleParameter("UKIN2", OracleDbType.Decimal)
            Dim pram_dkins2 As New OracleParameter("DKINS2", OracleDbType.Decimal)
            Dim pram_dkin2 As New OracleParameter("DKIN2", OracleDbType.Decimal)
            Dim pram_kukin1 As New OracleParameter("KUKIN1", OracleDbType.Decimal)
            Dim pram_kukin2 As New OracleParameter("KUKIN2", OracleDbType.Decimal)
            Dim pram_kukin3 As New OracleParameter("KUKIN3", OracleDbType.Decimal)
            ' UDATE, SSDATE and ESDATE are bound as Int32 rather than as an Oracle date type.
            ' Whatever integer the members hold is written to the column as it is.
            Dim pram_udate As New OracleParameter("UDATE", OracleDbType.Int32)
            Dim pram_ssdate As New OracleParameter("SSDATE", OracleDbType.Int32)
            Dim pram_esdate As New OracleParameter("ESDATE", OracleDbType.Int32)
            Dim pram_colono As New OracleParameter("COLONO", OracleDbType.Int32)
            Dim pram_sizeno As New OracleParameter("SIZENO", OracleDbType.Int32)
            Dim pram_kisetu As New OracleParameter("KISETU", OracleDbType.Int32)
            Dim pram_genka As New OracleParameter("GENKA", OracleDbType.Decimal)
            Dim pram_pres As New OracleParameter("PRES", OracleDbType.Decimal)
            Dim pram_kikakcd1 As New OracleParameter("KIKAKCD1", OracleDbType.Int32)
            Dim pram_kikakcd2 As New OracleParameter("KIKAKCD2", OracleDbType.Int32)
            Dim pram_kikakcd3 As New OracleParameter("KIKAKCD3", OracleDbType.Int32)
            Dim pram_kikakcd4 As New OracleParameter("KIKAKCD4", OracleDbType.Int32)
            Dim pram_kikakcd5 As New OracleParameter("KIKAKCD5", OracleDbType.Int32)
            Dim pram_kikakcd6 As New OracleParameter("KIKAKCD6", OracleDbType.Int32)
            Dim pram_hinkubn1 As New OracleParameter("HINKUBN1", OracleDbType.Int32)
            Dim pram_hinkubn2 As New OracleParameter("HINKUBN2", OracleDbType.Int32)
            Dim pram_Zkosu As New OracleParameter("ZKOSU", OracleDbType.Decimal)
            Dim pram_Zdkei As New OracleParameter("ZDKEI", OracleDbType.Decimal)
            Dim pram_Zukei As New OracleParameter("ZUKEI", OracleDbType.Decimal)
            Dim pram_OPEN1 As New OracleParameter("OPEN1", OracleDbType.Varchar2)
            Dim pram_kinkyu As New OracleParameter("KINKYU", OracleDbType.Int32)
            Dim pram_kdate As New OracleParameter("KDATE", OracleDbType.Int32)
            ' The HUKIN parameter names are in mixed case. Positional binding does not use
            ' parameter names, so these line up by the order of their Add calls alone.
            Dim pram_hukin1 As New OracleParameter("HUkin1", OracleDbType.Decimal)
            Dim pram_hukin1S As New OracleParameter("HUkin1S", OracleDbType.Decimal)
            Dim pram_hukin2 As New OracleParameter("HUkin2", OracleDbType.Decimal)
            Dim pram_hukin2S As New OracleParameter("HUkin2S", OracleDbType.Decimal)
            Dim pram_hukin3 As New OracleParameter("HUkin3", OracleDbType.Decimal)
            Dim pram_hukin3S As New OracleParameter("HUkin3S", OracleDbType.Decimal)
            Dim pram_hukin4 As New OracleParameter("HUkin4", OracleDbType.Decimal)
            Dim pram_hukin4S As New OracleParameter("HUkin4S", OracleDbType.Decimal)
            Dim pram_hukin5 As New OracleParameter("HUkin5", OracleDbType.Decimal)
            Dim pram_hukin5S As New OracleParameter("HUkin5S", OracleDbType.Decimal)
            Dim pram_hukin6 As New OracleParameter("HUkin6", OracleDbType.Decimal)
            Dim pram_hukin6S As New OracleParameter("HUkin6S", OracleDbType.Decimal)
            Dim pram_hukin7 As New OracleParameter("HUkin7", OracleDbType.Decimal)
            Dim pram_hukin7S As New OracleParameter("HUkin7S", OracleDbType.Decimal)
            Dim pram_hukin8 As New OracleParameter("HUkin8", OracleDbType.Decimal)
            Dim pram_hukin8S As New OracleParameter("HUkin8S", OracleDbType.Decimal)
            Dim pram_hukin9 As New OracleParameter("HUkin9", OracleDbType.Decimal)
            Dim pram_hukin9S As New OracleParameter("HUkin9S", OracleDbType.Decimal)
            Dim pram_hukin10 As New OracleParameter("HUkin10", OracleDbType.Decimal)
            Dim pram_hukin10S As New OracleParameter("HUkin10S", OracleDbType.Decimal)
            Dim pram_htdate As New OracleParameter("HTDATE", OracleDbType.Int32)
            Dim pram_smdate As New OracleParameter("SMDATE", OracleDbType.Int32)
            Dim pram_memo As New OracleParameter("MEMO", OracleDbType.Varchar2)
            Dim pram_nbritu As New OracleParameter("NBRITU", OracleDbType.Int32)
            Dim pram_hminsuu As New OracleParameter("HMINSUU", OracleDbType.Int32)
            Dim pram_hmaxsuu As New OracleParameter("HMAXSUU", OracleDbType.Int32)
            Dim pram_gazou As New OracleParameter("GAZOU", OracleDbType.Varchar2)
            Dim pram_hinban_n As New OracleParameter("HINBAN_N", OracleDbType.Int32)
            Dim pram_color_n As New OracleParameter("COLOR_N", OracleDbType.Int32)
            Dim pram_hkosu As New OracleParameter("HKOSU", OracleDbType.Int32)
            Dim pram_hcdate As New OracleParameter("HCDATE", OracleDbType.Int32)
            Dim pram_bhdate As New OracleParameter("BHDATE", OracleDbType.Int32)
            Dim pram_menkubn As New OracleParameter("MENKUBN", OracleDbType.Int32)
            ' FPOINT, MEMO2 and MEMO3 correspond to flags 121, 123 and 124, the only flags between
            ' 109 and 137 that have a clause.
            Dim pram_fpoint As New OracleParameter("FPOINT", OracleDbType.Int32)
            Dim pram_memo2 As New OracleParameter("MEMO2", OracleDbType.Varchar2)
            Dim pram_memo3 As New OracleParameter("MEMO3", OracleDbType.Varchar2)
            Dim pram_TAXNO_D As New OracleParameter("TAXNO_D", OracleDbType.Int32)
            Dim pram_TAXNO As New OracleParameter("TAXNO", OracleDbType.Int32)
            Dim pram_TAXNO2 As New OracleParameter("TAXNO2", OracleDbType.Int32)
            Dim pram_UKINS_K2 As New OracleParameter("UKINS_K2", OracleDbType.Decimal)
            Dim pram_UKIN_K2 As New OracleParameter("UKIN_K2", OracleDbType.Decimal)
            Dim pram_UKINS1_K2 As New OracleParameter("UKINS1_K2", OracleDbType.Decimal)
            Dim pram_UKIN1_K2 As New OracleParameter("UKIN1_K2", OracleDbType.Decimal)
            Dim pram_UKINS2_K2 As New OracleParameter("UKINS2_K2", OracleDbType.Decimal)
            Dim pram_UKIN2_K2 As New OracleParameter("UKIN2_K2", OracleDbType.Decimal)

            Dim pram_setdate As New OracleParameter("SETDATE", OracleDbType.Int32)
            ' HENDATE, KOSDATE, KOSTIME, TNMTNO and PGMID are the only non-key parameters added to
            ' the command on every call, whatever the flags hold.
            Dim pram_hendate As New OracleParameter("HENDATE", OracleDbType.Int32)
            Dim pram_deldate As New OracleParameter("DELDATE", OracleDbType.Int32)
            Dim pram_kosdate As New OracleParameter("KOSDATE", OracleDbType.Int32)
            Dim pram_kostime As New OracleParameter("KOSTIME", OracleDbType.Int32)
            Dim pram_TNMTNO As New OracleParameter("TNMTNO", OracleDbType.Int32) '追加
            ' PGMID is the one audit value bound as Varchar2. It is taken from mstrPGMID.
            Dim pram_PGMID As New OracleParameter("PGMID", OracleDbType.Varchar2)
            'パラメータの設定
            pram_KAISYA.Direction = ParameterDirection.Input
            ' Every parameter only supplies a value to the statement. None returns anything, so
            ' Input is the only direction used.
            pram_TENPO.Direction = ParameterDirection.Input
            ' Input is also the default direction of a new OracleParameter. These assignments
            ' state it explicitly for each parameter.
            pram_CD.Direction = ParameterDirection.Input
            pram_SCD.Direction = ParameterDirection.Input
            pram_nm.Direction = ParameterDirection.Input
            pram_kana.Direction = ParameterDirection.Input
            pram_kikaku.Direction = ParameterDirection.Input
            pram_bumon.Direction = ParameterDirection.Input
            pram_maker.Direction = ParameterDirection.Input
            pram_class.Direction = ParameterDirection.Input
            pram_repot.Direction = ParameterDirection.Input
            pram_hinban.Direction = ParameterDirection.Input
            pram_color.Direction = ParameterDirection.Input
            pram_ssize.Direction = ParameterDirection.Input
            pram_uritax.Direction = ParameterDirection.Input
            pram_sirtax.Direction = ParameterDirection.Input
            pram_itak.Direction = ParameterDirection.Input
            pram_setkub.Direction = ParameterDirection.Input
            pram_nkubn1.Direction = ParameterDirection.Input
            pram_nkubn2.Direction = ParameterDirection.Input
            pram_pbaisu.Direction = ParameterDirection.Input
            pram_mix.Direction = ParameterDirection.Input
            pram_tanaban.Direction = ParameterDirection.Input
            pram_tanto.Direction = ParameterDirection.Input
            pram_syukyu.Direction = ParameterDirection.Input
            pram_dosuu.Direction = ParameterDirection.Input
            pram_youryou.Direction = ParameterDirection.Input
            pram_irisuu.Direction = ParameterDirection.Input
            pram_tani.Direction = ParameterDirection.Input
            pram_teika.Direction = ParameterDirection.Input
            pram_idkin.Direction = ParameterDirection.Input
            pram_siire.Direction = ParameterDirection.Input
            pram_ukins.Direction = ParameterDirection.Input
            pram_ukin.Direction = ParameterDirection.Input
            pram_dkins.Direction = ParameterDirection.Input
            pram_dkin.Direction = ParameterDirection.Input
            pram_tukins.Direction = ParameterDirection.Input
            pram_tukin.Direction = ParameterDirection.Input
            pram_tdkins.Direction = ParameterDirection.Input
            pram_tdkin.Direction = ParameterDirection.Input
            pram_siire1.Direction = ParameterDirection.Input
            pram_ukins1.Direction = ParameterDirection.Input
            pram_ukin1.Direction = ParameterDirection.Input
            pram_dkins1.Direction = ParameterDirection.Input
            pram_dkin1.Direction = ParameterDirection.Input
            pram_siire2.Direction = ParameterDirection.Input
            pram_ukins2.Direction = ParameterDirection.Input
            pram_ukin2.Direction = ParameterDirection.Input
            pram_dkins2.Direction = ParameterDirection.Input
            pram_dkin2.Direction = ParameterDirection.Input
            pram_kukin1.Direction = ParameterDirection.Input
            pram_kukin2.Direction = ParameterDirection.Input
            pram_kukin3.Direction = ParameterDirection.Input
            pram_udate.Direction = ParameterDirection.Input
            pram_ssdate.Direction = ParameterDirection.Input
            pram_esdate.Direction = ParameterDirection.Input
            pram_colono.Direction = ParameterDirection.Input
            pram_sizeno.Direction = ParameterDirection.Input
            pram_kisetu.Direction = ParameterDirection.Input
            pram_genka.Direction = ParameterDirection.Input
            pram_pres.Direction = ParameterDirection.Input
            pram_kikakcd1.Direction = ParameterDirection.Input
            pram_kikakcd2.Direction = ParameterDirection.Input
            pram_kikakcd3.Direction = ParameterDirection.Input
            pram_kikakcd4.Direction = ParameterDirection.Input
            pram_kikakcd5.Direction = ParameterDirection.Input
            pram_kikakcd6.Direction = ParameterDirection.Input
            pram_hinkubn1.Direction = ParameterDirection.Input
            pram_hinkubn2.Direction = ParameterDirection.Input
            pram_Zkosu.Direction = ParameterDirection.Input
            pram_Zdkei.Direction = ParameterDirection.Input
            pram_Zukei.Direction = ParameterDirection.Input
            pram_OPEN1.Direction = ParameterDirection.Input
            pram_kinkyu.Direction = ParameterDirection.Input
            pram_kdate.Direction = ParameterDirection.Input
            pram_hukin1.Direction = ParameterDirection.Input
            pram_hukin1S.Direction = ParameterDirection.Input
            pram_hukin2.Direction = ParameterDirection.Input
            pram_hukin2S.Direction = ParameterDirection.Input
            pram_hukin3.Direction = ParameterDirection.Input
            pram_hukin3S.Direction = ParameterDirection.Input
            pram_hukin4.Direction = ParameterDirection.Input
            pram_hukin4S.Direction = ParameterDirection.Input
            pram_hukin5.Direction = ParameterDirection.Input
            pram_hukin5S.Direction = ParameterDirection.Input
            pram_hukin6.Direction = ParameterDirection.Input
            pram_hukin6S.Direction = ParameterDirection.Input
            pram_hukin7.Direction = ParameterDirection.Input
            pram_hukin7S.Direction = ParameterDirection.Input
            pram_hukin8.Direction = ParameterDirection.Input
            pram_hukin8S.Direction = ParameterDirection.Input
            pram_hukin9.Direction = ParameterDirection.Input
            pram_hukin9S.Direction = ParameterDirection.Input
            pram_hukin10.Direction = ParameterDirection.Input
            pram_hukin10S.Direction = ParameterDirection.Input
            pram_htdate.Direction = ParameterDirection.Input
            pram_smdate.Direction = ParameterDirection.Input
            pram_memo.Direction = ParameterDirection.Input
            pram_nbritu.Direction = ParameterDirection.Input
            pram_hminsuu.Direction = ParameterDirection.Input
            pram_hmaxsuu.Direction = ParameterDirection.Input
            pram_gazou.Direction = ParameterDirection.Input
            pram_hinban_n.Direction = ParameterDirection.Input
            pram_color_n.Direction = ParameterDirection.Input
            pram_hkosu.Direction = ParameterDirection.Input
            pram_hcdate.Direction = ParameterDirection.Input
            pram_bhdate.Direction = ParameterDirection.Input
            pram_menkubn.Direction = ParameterDirection.Input
            pram_fpoint.Direction = ParameterDirection.Input
            pram_memo2.Direction = ParameterDirection.Input
            pram_memo3.Direction = ParameterDirection.Input
            pram_TAXNO_D.Direction = ParameterDirection.Input
            pram_TAXNO.Direction = ParameterDirection.Input
            pram_TAXNO2.Direction = ParameterDirection.Input
            pram_UKINS_K2.Direction = ParameterDirection.Input
            pram_UKIN_K2.Direction = ParameterDirection.Input
            pram_UKINS1_K2.Direction = ParameterDirection.Input
            pram_UKIN1_K2.Direction = ParameterDirection.Input
            pram_UKINS2_K2.Direction = ParameterDirection.Input
            pram_UKIN2_K2.Direction = ParameterDirection.Input

            pram_setdate.Direction = ParameterDirection.Input
            ' The audit parameters get the same Input direction as the rest. None of them reads a
            ' value back after the UPDATE runs.
            pram_hendate.Direction = ParameterDirection.Input
            pram_deldate.Direction = ParameterDirection.Input
            pram_kosdate.Direction = ParameterDirection.Input
            pram_kostime.Direction = ParameterDirection.Input
            pram_TNMTNO.Direction = ParameterDirection.Input '追加
            pram_PGMID.Direction = ParameterDirection.Input

            'パラメータ情報の設定
            pram_KAISYA.Value = mintKAISYA
            ' Values are assigned to every parameter, whether or not its flag is set. A value on a
            ' parameter that is never added has no effect on the UPDATE. Only flagged fields and
            ' the audit and key fields reach the database.
            pram_TENPO.Value = mintTENPO
            ' mlngCD fills the Int64 key parameter. The row is chosen by this value together with
            ' mintKAISYA and mintTENPO, so all three must name the target row before this method
            ' is called.
            pram_CD.Value = mlngCD
            ' SCD's value comes from mlngSCD, a member that matches the Int64 type of its
            ' parameter.
            pram_SCD.Value = mlngSCD
            ' Text values are passed exactly as the mstr members hold them. Nothing here trims
            ' them or checks their length, so a string longer than its column makes Oracle reject
            ' the whole statement, and then no column of the row changes.
            pram_nm.Value = mstrNM
            pram_kana.Value = mstrKANA
            pram_kikaku.Value = mstrKIKAKU
            pram_bumon.Value = mintBUMON
            pram_maker.Value = mintMAKER
            pram_class.Value = mintCLASS
            pram_repot.Value = mintREPOT
            pram_hinban.Value = mstrHINBAN
            pram_color.Value = mstrCOLOR
            pram_ssize.Value = mstrSSIZE
            pram_uritax.Value = mintURITAX
            pram_sirtax.Value = mintSIRTAX
            pram_itak.Value = mintITAK
            pram_setkub.Value = mintSETKUB
            pram_nkubn1.Value = mintNKUBN1
            pram_nkubn2.Value = mintNKUBN2
            pram_pbaisu.Value = mintPBAISU
            pram_mix.Value = mintMIX
            pram_tanaban.Value = mintTANABAN
            ' mlngTANTO goes into an Int64 parameter. The name TANTO is also used by the SYUKYU
            ' clause's placeholder, but that clause takes whichever parameter occupies its
            ' position.
            pram_tanto.Value = mlngTANTO
            pram_syukyu.Value = mintSYUKYU
            ' The mdec members feed Decimal parameters. The precision and scale actually stored
            ' depend on the column definitions in the database, not on the parameter.
            pram_dosuu.Value = mdecDOSUU
            pram_youryou.Value = mdecYOURYOU
            pram_irisuu.Value = mdecIRISUU
            pram_tani.Value = mintTANI
            pram_teika.Value = mdecTEIKA
            pram_idkin.Value = mdecIDKIN
            pram_siire.Value = mintSIIRE
            pram_ukins.Value = mdecUKINS
            pram_ukin.Value = mdecUKIN
            pram_dkins.Value = mdecDKINS
            pram_dkin.Value = mdecDKIN
            pram_tukins.Value = mdecTUKINS
            pram_tukin.Value = mdecTUKIN
            pram_tdkins.Value = mdecTDKINS
            pram_tdkin.Value = mdecTDKIN
            pram_siire1.Value = mintSIIRE1
            pram_ukins1.Value = mdecUKINS1
            pram_ukin1.Value = mdecUKIN1
            pram_dkins1.Value = mdecDKINS1
            pram_dkin1.Value = mdecDKIN1
            pram_siire2.Value = mintSIIRE2
            pram_ukins2.Value = mdecUKINS2
            pram_ukin2.Value = mdecUKIN2
            pram_dkins2.Value = mdecDKINS2
            pram_dkin2.Value = mdecDKIN2
            pram_kukin1.Value = mdecKUKIN1
            pram_kukin2.Value = mdecKUKIN2
            pram_kukin3.Value = mdecKUKIN3
            ' The date-like members are Int32 values, and they are passed to Int32 parameters
            ' without conversion.
            pram_udate.Value = mintUDATE
            pram_ssdate.Value = mintSSDATE
            pram_esdate.Value = mintESDATE
            pram_colono.Value = mintCOLONO
            pram_sizeno.Value = mintSIZENO
            pram_kisetu.Value = mintKISETU
            pram_genka.Value = mintGENKA
            pram_pres.Value = mintPRES
            pram_kikakcd1.Value = mintKIKAKCD1
            pram_kikakcd2.Value = mintKIKAKCD2
            pram_kikakcd3.Value = mintKIKAKCD3
            pram_kikakcd4.Value = mintKIKAKCD4
            pram_kikakcd5.Value = mintKIKAKCD5
            pram_kikakcd6.Value = mintKIKAKCD6
            pram_hinkubn1.Value = mintHINKUBN1
            pram_hinkubn2.Value = mintHINKUBN2
            pram_Zkosu.Value = mdecZKOSU
            pram_Zdkei.Value = mdecZDKEI
            pram_Zukei.Value = mdecZUKEI
            ' OPEN1 is the only text column in the run from flag 70 to flag 75. Its value comes
            ' from mstrOPEN1.
            pram_OPEN1.Value = mstrOPEN1
            pram_kinkyu.Value = mintKINKYU
            pram_kdate.Value = mintKDATE
            pram_hukin1.Value = mdecHUkin1
            pram_hukin1S.Value = mdecHUkin1S
            pram_hukin2.Value = mdecHUkin2
            pram_hukin2S.Value = mdecHUkin2S
            pram_hukin3.Value = mdecHUkin3
            pram_hukin3S.Value = mdecHUkin3S
            pram_hukin4.Value = mdecHUkin4
            pram_hukin4S.Value = mdecHUkin4S
            pram_hukin5.Value = mdecHUkin5
            pram_hukin5S.Value = mdecHUkin5S
            pram_hukin6.Value = mdecHUkin6
            pram_hukin6S.Value = mdecHUkin6S
            pram_hukin7.Value = mdecHUkin7
            pram_hukin7S.Value = mdecHUkin7S
            pram_hukin8.Value = mdecHUkin8
            pram_hukin8S.Value = mdecHUkin8S
            pram_hukin9.Value = mdecHUkin9
            pram_hukin9S.Value = mdecHUkin9S
            pram_hukin10.Value = mdecHUkin10
            pram_hukin10S.Value = mdecHUkin10S
            pram_htdate.Value = mintHTDATE
            pram_smdate.Value = mintSMDATE
            pram_memo.Value = mstrMEMO
            pram_nbritu.Value = mintNBRitu
            pram_hminsuu.Value = mintHMINSUU
            pram_hmaxsuu.Value = mintHMAXSUU
            pram_gazou.Value = mstrGAZOU
            pram_hinban_n.Value = mintHINBAN_N
            pram_color_n.Value = mintCOLOR_N
            pram_hkosu.Value = mintHKOSU
            pram_hcdate.Value = mintHCDATE
            pram_bhdate.Value = mintBHDATE
            pram_menkubn.Value = mintMenKubn
            pram_fpoint.Value = mintFPOINT
            pram_memo2.Value = mstrMEMO2
            pram_memo3.Value = mstrMEMO3
            pram_TAXNO_D.Value = mintTAXNO_D
            pram_TAXNO.Value = mintTAXNO
            pram_TAXNO2.Value = mintTAXNO2
            pram_UKINS_K2.Value = mdecUKINS_K2
            pram_UKIN_K2.Value = mdecUKIN_K2
            pram_UKINS1_K2.Value = mdecUKINS1_K2
            pram_UKIN1_K2.Value = mdecUKIN1_K2
            pram_UKINS2_K2.Value = mdecUKINS2_K2
            pram_UKIN2_K2.Value = mdecUKIN2_K2

            pram_setdate.Value = mintSETDATE
            ' The audit values are read from mintHENDATE, mintKOSDATE, mintKOSTIME, mintTNMTNO and
            ' mstrPGMID as they stand. This method does not compute them, so the caller has to set
            ' them before calling; otherwise they are written with whatever those members hold.
            pram_hendate.Value = mintHENDATE
            pram_deldate.Value = mintDELDATE
            pram_kosdate.Value = mintKOSDATE
            pram_kostime.Value = mintKOSTIME
            pram_TNMTNO.Value = mintTNMTNO '追加
            ' PGMID is the last SET value. In the Add sequence it comes right before the three key
            ' parameters.
            pram_PGMID.Value = mstrPGMID


            'パラメータを設定
            If mbln有効(4) = True Then .Parameters.Add(pram_SCD)
            ' Parameters must be added in exactly the order their placeholders appear in strSQL,
            ' and under the same flag. Positional binding does not check names. If one flag were
            ' tested in only one of the two blocks, every later value would shift into the wrong
            ' column, or the command would carry too many or too few values. Example: with only
            ' flags 5 and 30 set, the SET list is "NM= :NM, TEIKA  = :TEIKA, HENDATE ... PGMID".
            ' The command then holds 10 parameters in this order: nm, teika, hendate, kosdate,
            ' kostime, TNMTNO, PGMID, KAISYA, TENPO, CD.
            If mbln有効(5) = True Then .Parameters.Add(pram_nm)
            ' Example: with only flag 6 set, pram_kana is the first parameter added and lands on
            ' the first placeholder, :KANA. The five audit parameters and the three keys follow,
            ' nine parameters in all.
            If mbln有効(6) = True Then .Parameters.Add(pram_kana)
            If mbln有効(7) = True Then .Parameters.Add(pram_kikaku)
            If mbln有効(8) = True Then .Parameters.Add(pram_bumon)
            If mbln有効(9) = True Then .Parameters.Add(pram_maker)
            If mbln有効(10) = True Then .Parameters.Add(pram_class)
            If mbln有効(11) = True Then .Parameters.Add(pram_repot)
            If mbln有効(12) = True Then .Parameters.Add(pram_hinban)
            If mbln有効(13) = True Then .Parameters.Add(pram_color)
            If mbln有効(14) = True Then .Parameters.Add(pram_ssize)
            If mbln有効(15) = True Then .Parameters.Add(pram_uritax)
            If mbln有効(16) = True Then .Parameters.Add(pram_sirtax)
            If mbln有効(17) = True Then .Parameters.Add(pram_itak)
            If mbln有効(18) = True Then .Parameters.Add(pram_setkub)
            If mbln有効(19) = True Then .Parameters.Add(pram_nkubn1)
            If mbln有効(20) = True Then .Parameters.Add(pram_nkubn2)
            If mbln有効(21) = True Then .Parameters.Add(pram_pbaisu)
            If mbln有効(22) = True Then .Parameters.Add(pram_mix)
            If mbln有効(23) = True Then .Parameters.Add(pram_tanaban)
            If mbln有効(24) = True Then .Parameters.Add(pram_tanto)
            If mbln有効(25) = True Then .Parameters.Add(pram_syukyu)
            If mbln有効(26) = True Then .Parameters.Add(pram_dosuu)
            If mbln有効(27) = True Then .Parameters.Add(pram_youryou)
            If mbln有効(28) = True Then .Parameters.Add(pram_irisuu)
            If mbln有効(29) = True Then .Parameters.Add(pram_tani)
            ' The TEIKA clause has extra spaces before its equals sign. That does not affect its
            ' position, so its parameter is still added at this point in the order.
            If mbln有効(30) = True Then .Parameters.Add(pram_teika)
            If mbln有効(31) = True Then .Parameters.Add(pram_idkin)
            If mbln有効(32) = True Then .Parameters.Add(pram_siire)
            If mbln有効(33) = True Then .Parameters.Add(pram_ukins)
            ' The same constant is used for the SET fragment above, which keeps this parameter at
            ' the same position as its placeholder.
            If mbln有効(C_売上取引) = True Then .Parameters.Add(pram_ukin)
            ' pram_dkins is added between the two constant-driven parameters, as its clause sits
            ' between them in the SET list.
            If mbln有効(35) = True Then .Parameters.Add(pram_dkins)
            If mbln有効(C_仕入取引) = True Then .Parameters.Add(pram_dkin)
            If mbln有効(37) = True Then .Parameters.Add(pram_tukins)
            If mbln有効(38) = True Then .Parameters.Add(pram_tukin)
            If mbln有効(39) = True Then .Parameters.Add(pram_tdkins)
            If mbln有効(40) = True Then .Parameters.Add(pram_tdkin)
            If mbln有効(41) = True Then .Parameters.Add(pram_siire1)
            If mbln有効(42) = True Then .Parameters.Add(pram_ukins1)
            If mbln有効(43) = True Then .Parameters.Add(pram_ukin1)
            If mbln有効(44) = True Then .Parameters.Add(pram_dkins1)
            If mbln有効(45) = True Then .Parameters.Add(pram_dkin1)
            If mbln有効(46) = True Then .Parameters.Add(pram_siire2)
            If mbln有効(47) = True Then .Parameters.Add(pram_ukins2)
            If mbln有効(48) = True Then .Parameters.Add(pram_ukin2)
            If mbln有効(49) = True Then .Parameters.Add(pram_dkins2)
            If mbln有効(50) = True Then .Parameters.Add(pram_dkin2)
            If mbln有効(51) = True Then .Parameters.Add(pram_kukin1)
            If mbln有効(52) = True Then .Parameters.Add(pram_kukin2)
            If mbln有効(53) = True Then .Parameters.Add(pram_kukin3)
            If mbln有効(54) = True Then .Parameters.Add(pram_udate)
            If mbln有効(55) = True Then .Parameters.Add(pram_ssdate)
            If mbln有効(56) = True Then .Parameters.Add(pram_esdate)
            If mbln有効(57) = True Then .Parameters.Add(pram_colono)
            If mbln有効(58) = True Then .Parameters.Add(pram_sizeno)
            If mbln有効(59) = True Then .Parameters.Add(pram_kisetu)
            If mbln有効(60) = True Then .Parameters.Add(pram_genka)
            If mbln有効(61) = True Then .Parameters.Add(pram_pres)
            If mbln有効(62) = True Then .Parameters.Add(pram_kikakcd1)
            If mbln有効(63) = True Then .Parameters.Add(pram_kikakcd2)
            If mbln有効(64) = True Then .Parameters.Add(pram_kikakcd3)
            If mbln有効(65) = True Then .Parameters.Add(pram_kikakcd4)
            If mbln有効(66) = True Then .Parameters.Add(pram_kikakcd5)
            If mbln有効(67) = True Then .Parameters.Add(pram_kikakcd6)
            If mbln有効(68) = True Then .Parameters.Add(pram_hinkubn1)
            If mbln有効(69) = True Then .Parameters.Add(pram_hinkubn2)
            If mbln有効(70) = True Then .Parameters.Add(pram_Zkosu)
            If mbln有効(71) = True Then .Parameters.Add(pram_Zdkei)
            If mbln有効(72) = True Then .Parameters.Add(pram_Zukei)
            If mbln有効(73) = True Then .Parameters.Add(pram_OPEN1)
            If mbln有効(74) = True Then .Parameters.Add(pram_kinkyu)
            If mbln有効(75) = True Then .Parameters.Add(pram_kdate)
            ' The HUKIN pairs are added plain first, then S, from 1 through 10. This matches the
            ' clause order, so each amount and its S partner reach their own columns.
            If mbln有効(76) = True Then .Parameters.Add(pram_hukin1)
            If mbln有効(77) = True Then .Parameters.Add(pram_hukin1S)
            If mbln有効(78) = True Then .Parameters.Add(pram_hukin2)
            If mbln有効(79) = True Then .Parameters.Add(pram_hukin2S)
            If mbln有効(80) = True Then .Parameters.Add(pram_hukin3)
            If mbln有効(81) = True Then .Parameters.Add(pram_hukin3S)
            If mbln有効(82) = True Then .Parameters.Add(pram_hukin4)
            If mbln有効(83) = True Then .Parameters.Add(pram_hukin4S)
            If mbln有効(84) = True Then .Parameters.Add(pram_hukin5)
            If mbln有効(85) = True Then .Parameters.Add(pram_hukin5S)
            If mbln有効(86) = True Then .Parameters.Add(pram_hukin6)
            If mbln有効(87) = True Then .Parameters.Add(pram_hukin6S)
            If mbln有効(88) = True Then .Parameters.Add(pram_hukin7)
            If mbln有効(89) = True Then .Parameters.Add(pram_hukin7S)
            If mbln有効(90) = True Then .Parameters.Add(pram_hukin8)
            If mbln有効(91) = True Then .Parameters.Add(pram_hukin8S)
            If mbln有効(92) = True Then .Parameters.Add(pram_hukin9)
            If mbln有効(93) = True Then .Parameters.Add(pram_hukin9S)
            If mbln有効(94) = True Then .Parameters.Add(pram_hukin10)
            If mbln有効(95) = True Then .Parameters.Add(pram_hukin10S)
            If mbln有効(96) = True Then .Parameters.Add(pram_htdate)
            If mbln有効(97) = True Then .Parameters.Add(pram_smdate)
            If mbln有効(98) = True Then .Parameters.Add(pram_memo)
            If mbln有効(99) = True Then .Parameters.Add(pram_nbritu)
            If mbln有効(100) = True Then .Parameters.Add(pram_hminsuu)
            If mbln有効(101) = True Then .Parameters.Add(pram_hmaxsuu)
            If mbln有効(102) = True Then .Parameters.Add(pram_gazou)
            If mbln有効(103) = True Then .Parameters.Add(pram_hinban_n)
            If mbln有効(104) = True Then .Parameters.Add(pram_color_n)
            If mbln有効(105) = True Then .Parameters.Add(pram_hkosu)
            If mbln有効(106) = True Then .Parameters.Add(pram_hcdate)
            If mbln有効(107) = True Then .Parameters.Add(pram_bhdate)
            ' MENKUBN under flag 108 ends the run of numbered flags that began at 37. The next
            ' parameter added is FPOINT under flag 121.
            If mbln有効(108) = True Then .Parameters.Add(pram_menkubn)
            ' The jump from 108 to 121 mirrors the gaps in the SET list. A new field must be added
            ' to both blocks at the same position.
            If mbln有効(121) = True Then .Parameters.Add(pram_fpoint)
            ' MEMO2 and MEMO3 come right after FPOINT because flag 122 has no parameter, just as
            ' it has no clause.
            If mbln有効(123) = True Then .Parameters.Add(pram_memo2)
            If mbln有効(124) = True Then .Parameters.Add(pram_memo3)
            ' Flags 138 to 146 are tested in ascending order, the same order as their SET clauses,
            ' so TAXNO_D through UKIN2_K2 keep matching positions.
            If mbln有効(138) = True Then .Parameters.Add(pram_TAXNO_D)
            If mbln有効(139) = True Then .Parameters.Add(pram_TAXNO)
            If mbln有効(140) = True Then .Parameters.Add(pram_TAXNO2)
            If mbln有効(141) = True Then .Parameters.Add(pram_UKINS_K2)
            If mbln有効(142) = True Then .Parameters.Add(pram_UKIN_K2)
            If mbln有効(143) = True Then .Parameters.Add(pram_UKINS1_K2)
            If mbln有効(144) = True Then .Parameters.Add(pram_UKIN1_K2)
            If mbln有効(145) = True Then .Parameters.Add(pram_UKINS2_K2)
            ' UKIN2_K2 is the last conditional parameter. With every flag set, 117 parameters have
            ' been added by this point, and the eight unconditional ones below bring the total to
            ' 125.
            If mbln有効(146) = True Then .Parameters.Add(pram_UKIN2_K2)

            ' The audit parameters are added unconditionally, in the same order as their SET
            ' clauses: HENDATE, KOSDATE, KOSTIME, TNMTNO, PGMID.
            .Parameters.Add(pram_hendate)
            ' KOSDATE and KOSTIME follow HENDATE here exactly as their clauses follow it in
            ' strSQL.
            .Parameters.Add(pram_kosdate)
            .Parameters.Add(pram_kostime)
            ' TNMTNO is added fourth among the audit values, matching its place between KOSTIME
            ' and PGMID in the SET list.
            .Parameters.Add(pram_TNMTNO) '追加
            .Parameters.Add(pram_PGMID)
            ' The key parameters go last to match the WHERE clause. Putting them earlier would
            ' bind key values to SET columns and SET values to the key.
            .Parameters.Add(pram_KAISYA)
            ' TENPO follows KAISYA here just as the TENPO condition follows the KAISYA condition
            ' in the WHERE clause.
            .Parameters.Add(pram_TENPO)
            ' After this call the command holds between 8 and 125 parameters, one for each
            ' placeholder in strSQL. Example: with no flags set it holds eight, five audit values
            ' and three keys, and the statement changes only the five audit columns.
            .Parameters.Add(pram_CD)
        End With
        'UPDATE文実行
        blnRet = FncSQL_write_Exec_No(objCommand, strSQL)

        'コマンドオブジェクトの破棄
        objCommand = Nothing

        ' blnRet always holds the value returned by FncSQL_write_Exec_No. Its initial True is
        ' always overwritten before this line is reached.
        FncSyohn_UpDate配列 = blnRet

    End Function

End Class
