Partial Public Class mclsSYOHN配列
    ''' <summary>
    ''' Writes the stock arrays back to SYOHN with one UPDATE whose parameters each carry a whole
    ''' array, so index i of every array describes one product row, keyed by mintKAISYA(i),
    ''' mintTENPO(i) and mlngCD(i). Of the sizing subs, only SubSyohn配列_ReDim and SubSyohn配列_Clear
    ''' size every array this method reads, including mdecZKOSU, mdecZDKEI, mdecZUKEI and
    ''' mintHENDATE. The arrays therefore need the full ReDim before they are filled and this is
    ''' called.
    ''' </summary>
    Public Function FncSyohn_在庫_UpDate配列() As Boolean
        FncSyohn_在庫_UpDate配列 = True
        Dim CMD As New Oracle.DataAccess.Client.OracleCommand
        Dim SQL As String = ""
        '31商品ファイル
        SQL = ""
        SQL += "UPDATE SYOHN SET"
        ' ZKOSU, ZDKEI and ZUKEI are added to, not replaced, so the arrays must hold changes
        ' rather than new totals. For example, a stored ZKOSU of 10 and an element of 3 gives 13.
        ' Running the same batch twice adds it twice. In SQL a NULL column plus a value stays
        ' NULL.
        SQL += " ZKOSU = ZKOSU + :ZKOSU,"
        SQL += " ZDKEI = ZDKEI + :ZDKEI,"
        SQL += " ZUKEI = ZUKEI + :ZUKEI,"
        ' HENDATE, KOSDATE, KOSTIME, TNMTNO and PGMID are plain assignments, so the last batch
        ' written wins for these columns even though the three amounts accumulate.
        SQL += " HENDATE= :HENDATE,"
        SQL += " KOSDATE= :KOSDATE,"
        SQL += " KOSTIME= :KOSTIME,"
        SQL += " TNMTNO= :TNMTNO, "
        SQL += " PGMID= :PGMID "
        SQL += " WHERE"
        ' The WHERE keys are bound from arrays as well, so each index can target a different
        ' company, store and code within the same call.
        SQL += "     KAISYA= :KAISYA "
        SQL += " AND TENPO= :TENPO "
        ' A row whose company, store and code match nothing updates zero rows and raises no error
        ' here, and no product row is created for it.
        SQL += " AND CD= :JAN "
        '
        Dim paraKAISYA As New Oracle.DataAccess.Client.OracleParameter("KAISYA", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraTENPO As New Oracle.DataAccess.Client.OracleParameter("TENPO", Oracle.DataAccess.Client.OracleDbType.Int32)
        ' JAN is bound as Int64 while the other keys are Int32, matching mlngCD being a Long
        ' array. A 13-digit code such as 4,900,000,000,000 is far above the Int32 maximum of
        ' 2,147,483,647.
        Dim paraJAN As New Oracle.DataAccess.Client.OracleParameter("JAN", Oracle.DataAccess.Client.OracleDbType.Int64)
        ' The three amounts are bound as Decimal from the mdec arrays, so fractional changes are
        ' passed as they are held.
        Dim paraZKOSU As New Oracle.DataAccess.Client.OracleParameter("ZKOSU", Oracle.DataAccess.Client.OracleDbType.Decimal)
        Dim paraZDKEI As New Oracle.DataAccess.Client.OracleParameter("ZDKEI", Oracle.DataAccess.Client.OracleDbType.Decimal)
        Dim paraZUKEI As New Oracle.DataAccess.Client.OracleParameter("ZUKEI", Oracle.DataAccess.Client.OracleDbType.Decimal)
        ' The date and time stamps are bound as Int32 from Integer arrays, so these columns
        ' receive plain numbers, not date values.
        Dim paraHENDATE As New Oracle.DataAccess.Client.OracleParameter("HENDATE", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraKOSDATE As New Oracle.DataAccess.Client.OracleParameter("KOSDATE", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraKOSTIME As New Oracle.DataAccess.Client.OracleParameter("KOSTIME", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraTNMTNO As New Oracle.DataAccess.Client.OracleParameter("TNMTNO", Oracle.DataAccess.Client.OracleDbType.Int32)
        ' PGMID is the only string parameter. After the full ReDim, each element of mstrPGMID is
        ' Nothing until the caller fills it.
        Dim paraPGMID As New Oracle.DataAccess.Client.OracleParameter("PGMID", Oracle.DataAccess.Client.OracleDbType.Varchar2)
        ' Every parameter is input only, and nothing is read back from CMD after it runs.
        paraKAISYA.Direction = ParameterDirection.Input
        paraTENPO.Direction = ParameterDirection.Input
        paraJAN.Direction = ParameterDirection.Input
        paraZKOSU.Direction = ParameterDirection.Input
        paraZDKEI.Direction = ParameterDirection.Input
        paraZUKEI.Direction = ParameterDirection.Input
        paraHENDATE.Direction = ParameterDirection.Input
        paraKOSDATE.Direction = ParameterDirection.Input
        paraKOSTIME.Direction = ParameterDirection.Input
        paraTNMTNO.Direction = ParameterDirection.Input
        paraPGMID.Direction = ParameterDirection.Input
        '
        paraKAISYA.Value = mintKAISYA
        paraTENPO.Value = mintTENPO
        ' Element i of each bound array forms the ith set of values, so every array bound here
        ' must have the same length as mintKAISYA, mintTENPO and mlngCD.
        paraJAN.Value = mlngCD
        ' After SubSyohn配列_ReDim, any element left unset is 0, so that row's stock is unchanged.
        ' Its HENDATE, KOSDATE, KOSTIME and TNMTNO are still overwritten with 0.
        paraZKOSU.Value = mdecZKOSU
        paraZDKEI.Value = mdecZDKEI
        paraZUKEI.Value = mdecZUKEI
        paraHENDATE.Value = mintHENDATE
        paraKOSDATE.Value = mintKOSDATE
        paraKOSTIME.Value = mintKOSTIME
        paraTNMTNO.Value = mintTNMTNO
        paraPGMID.Value = mstrPGMID
        '
        With CMD.Parameters
            ' Parameters are added in the order their placeholders appear in the SQL text.
            ' OracleCommand binds by position unless BindByName is set, so reordering these Add
            ' calls, or the SET clauses above, would feed values into the wrong columns.
            .Add(paraZKOSU)
            .Add(paraZDKEI)
            .Add(paraZUKEI)
            .Add(paraHENDATE)
            .Add(paraKOSDATE)
            .Add(paraKOSTIME)
            .Add(paraTNMTNO)
            .Add(paraPGMID)
            .Add(paraKAISYA)
            .Add(paraTENPO)
            .Add(paraJAN)
        End With
        ' The return value comes from FncSQL_write_Exec_No, which replaces the True set at the
        ' start.
        FncSyohn_在庫_UpDate配列 = FncSQL_write_Exec_No(CMD, SQL)
        CMD = Nothing
    End Function
    ''' <summary>
    ''' Deletes TANAKAN rows by the g fields, not the m arrays, so it is one statement whatever size
    ''' the arrays have. If the rows later inserted by FncTanakan_Insert配列 carry the same company,
    ''' store and count number, calling this first replaces that set instead of adding to it.
    ''' </summary>
    Public Function FncTanakan_Delete() As Boolean
        FncTanakan_Delete = True
        Dim CMD As New Oracle.DataAccess.Client.OracleCommand
        Dim csSQL As String = ""
        csSQL = ""
        csSQL += "DELETE FROM TANAKAN "
        csSQL += " WHERE"
        ' Removes every TANAKAN row for this company, store and count number in one statement,
        ' with no arrays involved. If the g fields were never set, all three are 0 and the delete
        ' uses those keys.
        csSQL += "     KAISYA= " & gintKAISYA
        ' The g values are concatenated into the SQL text as numbers, so each distinct key gives a
        ' distinct statement. With gintTENPO = 12 this clause reads AND TENPO= 12.
        csSQL += " AND TENPO= " & gintTENPO
        csSQL += " AND TNMTNO= " & gintTNMTNO
        '
        FncTanakan_Delete = FncSQL_write_Exec_No(CMD, csSQL)
        CMD = Nothing
    End Function
    ''' <summary>
    ''' Adds one TANAKAN row per array index, taking company, store and count number from
    ''' mintKAISYA, mintTENPO and mintTNMTNO, and the remaining columns from the T arrays. Rows
    ''' written with the same values as the g fields are the ones FncSyohn_Select_F1280MTA reads
    ''' back. That select matches TTENPO to SYOHN.TENPO and TJAN to SYOHN.CD, so an inserted row
    ''' with no matching SYOHN row under gintKAISYA does not appear in its result.
    ''' </summary>
    Public Function FncTanakan_Insert配列() As Boolean
        FncTanakan_Insert配列 = True
        '
        Dim CMD As New Oracle.DataAccess.Client.OracleCommand
        Dim SQL As String = ""
        SQL = ""
        ' This inserts without checking for existing rows. Running it twice for the same keys adds
        ' the rows again unless a table constraint rejects them.
        SQL += " INSERT  INTO  TANAKAN ( "
        ' The column list and the VALUES list must stay in the same order, and the Add calls
        ' further down follow that order too.
        SQL += "  KAISYA "
        SQL += " ,TENPO "
        SQL += " ,TNMTNO "
        SQL += " ,TTENPO "
        SQL += " ,TBUMON "
        SQL += " ,TJAN "
        SQL += " ,TYOU "
        SQL += " ,TANA "
        SQL += "  )  VALUES  ( "
        ' The placeholder names match the OracleParameter names below, but under positional
        ' binding only their order matters.
        SQL += "  :KAISYA "
        SQL += " ,:TENPO "
        SQL += " ,:TNMTNO "
        SQL += " ,:TTENPO "
        SQL += " ,:TBUMON "
        SQL += " ,:TJAN "
        SQL += " ,:TYOU "
        SQL += " ,:TANA "
        SQL += " )"
        '
        Dim paraKAISYA As New Oracle.DataAccess.Client.OracleParameter("KAISYA", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraTENPO As New Oracle.DataAccess.Client.OracleParameter("TENPO", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraTNMTNO As New Oracle.DataAccess.Client.OracleParameter("TNMTNO", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraTTENPO As New Oracle.DataAccess.Client.OracleParameter("TTENPO", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraTBUMON As New Oracle.DataAccess.Client.OracleParameter("TBUMON", Oracle.DataAccess.Client.OracleDbType.Int32)
        ' TJAN is bound as Int64, the same type the SYOHN updates use for JAN, because the select
        ' compares it with SYOHN.CD.
        Dim paraTJAN As New Oracle.DataAccess.Client.OracleParameter("TJAN", Oracle.DataAccess.Client.OracleDbType.Int64)
        Dim paraTYOU As New Oracle.DataAccess.Client.OracleParameter("TYOU", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraTANA As New Oracle.DataAccess.Client.OracleParameter("TANA", Oracle.DataAccess.Client.OracleDbType.Int32)
        '
        paraKAISYA.Direction = ParameterDirection.Input
        paraTENPO.Direction = ParameterDirection.Input
        paraTNMTNO.Direction = ParameterDirection.Input
        paraTTENPO.Direction = ParameterDirection.Input
        paraTBUMON.Direction = ParameterDirection.Input
        paraTJAN.Direction = ParameterDirection.Input
        paraTYOU.Direction = ParameterDirection.Input
        paraTANA.Direction = ParameterDirection.Input
        '
        paraKAISYA.Value = mintKAISYA
        ' mintTENPO fills TENPO, the column FncTanakan_Delete and the select's inline view filter
        ' on. TTENPO is a separate column, the one the select joins to SYOHN.TENPO.
        paraTENPO.Value = mintTENPO
        paraTNMTNO.Value = mintTNMTNO
        ' No ReDim or Clear sub in this class touches mintTTENPO, mintTBUMON, mlngTJAN, mintTYOU
        ' or mintTANA. They keep whatever size the caller gave them, and that size must equal the
        ' length of mintKAISYA, mintTENPO and mintTNMTNO.
        paraTTENPO.Value = mintTTENPO
        paraTBUMON.Value = mintTBUMON
        paraTJAN.Value = mlngTJAN
        paraTYOU.Value = mintTYOU
        paraTANA.Value = mintTANA
        '
        With CMD.Parameters
            ' The order follows the placeholders, as positional binding requires.
            .Add(paraKAISYA)
            .Add(paraTENPO)
            .Add(paraTNMTNO)
            .Add(paraTTENPO)
            .Add(paraTBUMON)
            .Add(paraTJAN)
            .Add(paraTYOU)
            .Add(paraTANA)
        End With
        FncTanakan_Insert配列 = FncSQL_write_Exec_No(CMD, SQL)
        CMD = Nothing
    End Function
    ''' <summary>
    ''' Sets MIX on each SYOHN row named by mintKAISYA, mintTENPO and mlngCD. mintMIX is sized only
    ''' by SubSyohn配列_ReDim and SubSyohn配列_Clear, so the full ReDim must come before it is filled.
    ''' Running the same batch twice leaves the same MIX value, unlike the additive stock update.
    ''' </summary>
    Public Function FncSyohn_UpDate配列_H1218NI() As Boolean
        FncSyohn_UpDate配列_H1218NI = True
        Dim CMD As New Oracle.DataAccess.Client.OracleCommand
        Dim SQL As String = ""
        '31商品ファイル
        SQL = ""
        SQL += "UPDATE SYOHN SET"
        ' Unlike the stock update, MIX is replaced rather than added to.
        SQL += " MIX= :MIX,"
        ' These stamp columns and their bindings are the same as in FncSyohn_在庫_UpDate配列, so the
        ' same rule of equal array lengths applies.
        SQL += " HENDATE= :HENDATE,"
        SQL += " KOSDATE= :KOSDATE,"
        SQL += " KOSTIME= :KOSTIME,"
        SQL += " TNMTNO= :TNMTNO, "
        SQL += " PGMID= :PGMID "
        SQL += " WHERE"
        SQL += "     KAISYA= :KAISYA "
        SQL += " AND TENPO= :TENPO "
        SQL += " AND CD= :JAN "
        '
        Dim paraKAISYA As New Oracle.DataAccess.Client.OracleParameter("KAISYA", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraTENPO As New Oracle.DataAccess.Client.OracleParameter("TENPO", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraJAN As New Oracle.DataAccess.Client.OracleParameter("JAN", Oracle.DataAccess.Client.OracleDbType.Int64)
        ' MIX is bound as Int32 from the Integer array mintMIX.
        Dim paraMIX As New Oracle.DataAccess.Client.OracleParameter("MIX", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraHENDATE As New Oracle.DataAccess.Client.OracleParameter("HENDATE", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraKOSDATE As New Oracle.DataAccess.Client.OracleParameter("KOSDATE", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraKOSTIME As New Oracle.DataAccess.Client.OracleParameter("KOSTIME", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraTNMTNO As New Oracle.DataAccess.Client.OracleParameter("TNMTNO", Oracle.DataAccess.Client.OracleDbType.Int32)
        Dim paraPGMID As New Oracle.DataAccess.Client.OracleParameter("PGMID", Oracle.DataAccess.Client.OracleDbType.Varchar2)
        paraKAISYA.Direction = ParameterDirection.Input
        paraTENPO.Direction = ParameterDirection.Input
        paraJAN.Direction = ParameterDirection.Input
        paraMIX.Direction = ParameterDirection.Input
        paraHENDATE.Direction = ParameterDirection.Input
        paraKOSDATE.Direction = ParameterDirection.Input
        paraKOSTIME.Direction = ParameterDirection.Input
        paraTNMTNO.Direction = ParameterDirection.Input
        paraPGMID.Direction = ParameterDirection.Input
        '
        paraKAISYA.Value = mintKAISYA
        paraTENPO.Value = mintTENPO
        paraJAN.Value = mlngCD
        paraMIX.Value = mintMIX
        paraHENDATE.Value = mintHENDATE
        paraKOSDATE.Value = mintKOSDATE
        paraKOSTIME.Value = mintKOSTIME
        paraTNMTNO.Value = mintTNMTNO
        paraPGMID.Value = mstrPGMID
        '
        With CMD.Parameters
            ' The order is the same as the SET and WHERE clauses: MIX first and the three keys
            ' last.
            .Add(paraMIX)
            .Add(paraHENDATE)
            .Add(paraKOSDATE)
            .Add(paraKOSTIME)
            .Add(paraTNMTNO)
            .Add(paraPGMID)
            .Add(paraKAISYA)
            .Add(paraTENPO)
            .Add(paraJAN)
        End With
        FncSyohn_UpDate配列_H1218NI = FncSQL_write_Exec_No(CMD, SQL)
        CMD = Nothing
    End Function
#Region "Clear"
    ''' <summary>
    ''' Empties each array that SubSyohn配列_ReDim sizes, so afterwards they all agree again at length
    ''' 0. Calling this after either subset Clear or ReDim brings every length back in line.
    ''' </summary>
    Public Sub SubSyohn配列_Clear()

        ' An upper bound of -1 gives a zero-length array, not Nothing, so Length is 0 and loops
        ' over these arrays run no times.
        ReDim mintKAISYA(-1)
        ' mintTENPO and mlngCD are cleared together with mintKAISYA because both SYOHN updates
        ' bind the three as one key.
        ReDim mintTENPO(-1)
        ReDim mlngCD(-1)
        ReDim mlngSCD(-1)
        ReDim mstrNM(-1)
        ReDim mstrKANA(-1)
        ReDim mstrKIKAKU(-1)
        ReDim mintBUMON(-1)
        ReDim mintMAKER(-1)
        ReDim mintCLASS(-1)
        ReDim mintREPOT(-1)
        ReDim mstrHINBAN(-1)
        ReDim mstrCOLOR(-1)
        ReDim mstrSSIZE(-1)
        ReDim mintURITAX(-1)
        ReDim mintSIRTAX(-1)
        ReDim mintITAK(-1)
        ReDim mintSETKUB(-1)
        ReDim mintNKUBN1(-1)
        ReDim mintNKUBN2(-1)
        ReDim mintPBAISU(-1)
        ReDim mintMIX(-1)
        ReDim mintTANABAN(-1)
        ReDim mlngTANTO(-1)
        ReDim mintSYUKYU(-1)
        ReDim mdecDOSUU(-1)
        ReDim mdecYOURYOU(-1)
        ReDim mdecIRISUU(-1)
        ReDim mintTANI(-1)
        ReDim mdecTEIKA(-1)
        ReDim mdecIDKIN(-1)
        ReDim mintSIIRE(-1)
        ReDim mdecUKINS(-1)
        ReDim mdecUKIN(-1)
        ReDim mdecDKINS(-1)
        ReDim mdecDKIN(-1)
        ReDim mdecTUKINS(-1)
        ReDim mdecTUKIN(-1)
        ReDim mdecTDKINS(-1)
        ReDim mdecTDKIN(-1)
        ReDim mintSIIRE1(-1)
        ReDim mdecUKINS1(-1)
        ReDim mdecUKIN1(-1)
        ReDim mdecDKINS1(-1)
        ReDim mdecDKIN1(-1)
        ReDim mintSIIRE2(-1)
        ReDim mdecUKINS2(-1)
        ReDim mdecUKIN2(-1)
        ReDim mdecDKINS2(-1)
        ReDim mdecDKIN2(-1)
        ReDim mdecKUKIN1(-1)
        ReDim mdecKUKIN2(-1)
        ReDim mdecKUKIN3(-1)
        ReDim mintUDATE(-1)
        ReDim mintSSDATE(-1)
        ReDim mintESDATE(-1)
        ReDim mintCOLONO(-1)
        ReDim mintSIZENO(-1)
        ReDim mintKISETU(-1)
        ReDim mintGENKA(-1)
        ReDim mintPRES(-1)
        ReDim mintKIKAKCD1(-1)
        ReDim mintKIKAKCD2(-1)
        ReDim mintKIKAKCD3(-1)
        ReDim mintKIKAKCD4(-1)
        ReDim mintKIKAKCD5(-1)
        ReDim mintKIKAKCD6(-1)
        ReDim mintHINKUBN1(-1)
        ReDim mintHINKUBN2(-1)
        ' mdecZKOSU, mdecZDKEI and mdecZUKEI are reset only here and in SubSyohn配列_ReDim. Neither
        ' subset sub touches them.
        ReDim mdecZKOSU(-1)
        ReDim mdecZDKEI(-1)
        ReDim mdecZUKEI(-1)
        ReDim mstrOPEN1(-1)
        ReDim mintKINKYU(-1)
        ReDim mintKDATE(-1)
        ReDim mdecHUkin1(-1)
        ReDim mdecHUkin1S(-1)
        ReDim mdecHUkin2(-1)
        ReDim mdecHUkin2S(-1)
        ReDim mdecHUkin3(-1)
        ReDim mdecHUkin3S(-1)
        ReDim mdecHUkin4(-1)
        ReDim mdecHUkin4S(-1)
        ReDim mdecHUkin5(-1)
        ReDim mdecHUkin5S(-1)
        ReDim mdecHUkin6(-1)
        ReDim mdecHUkin6S(-1)
        ReDim mdecHUkin7(-1)
        ReDim mdecHUkin7S(-1)
        ReDim mdecHUkin8(-1)
        ReDim mdecHUkin8S(-1)
        ReDim mdecHUkin9(-1)
        ReDim mdecHUkin9S(-1)
        ReDim mdecHUkin10(-1)
        ReDim mdecHUkin10S(-1)
        ReDim mintHTDATE(-1)
        ReDim mintSMDATE(-1)
        ReDim mstrMEMO(-1)
        ReDim mintNBRitu(-1)
        ReDim mintHMINSUU(-1)
        ReDim mintHMAXSUU(-1)
        ReDim mstrGAZOU(-1)
        ReDim mintHINBAN_N(-1)
        ReDim mintCOLOR_N(-1)
        ReDim mintHKOSU(-1)
        ReDim mintHCDATE(-1)
        ReDim mintBHDATE(-1)
        ReDim mintMenKubn(-1)
        ReDim mintFPOINT(-1)
        ReDim mstrMEMO2(-1)
        ReDim mstrMEMO3(-1)
        ReDim mintTAXNO_D(-1)
        ReDim mintTAXNO(-1)
        ReDim mintTAXNO2(-1)
        ReDim mdecUKINS_K2(-1)
        ReDim mdecUKIN_K2(-1)
        ReDim mdecUKINS1_K2(-1)
        ReDim mdecUKIN1_K2(-1)
        ReDim mdecUKINS2_K2(-1)
        ReDim mdecUKIN2_K2(-1)
        ReDim mintSETDATE(-1)
        ReDim mintHENDATE(-1)
        ReDim mintDELDATE(-1)
        ReDim mintKOSDATE(-1)
        ReDim mintKOSTIME(-1)
        ' mintTNMTNO is bound by both SYOHN updates and by the TANAKAN insert, so emptying it
        ' affects all three.
        ReDim mintTNMTNO(-1)
        ReDim mstrPGMID(-1)
        ReDim mintDATE(-1)
    End Sub
    ''' <summary>
    ''' Empties the same thirteen arrays that SubSyohn配列_ReDimLastSiire sizes, so the two can be
    ''' paired without touching the rest.
    ''' </summary>
    Public Sub SubSyohn配列_ClearLastSiire()
        ' Only the arrays used for last purchase data are cleared. All other arrays keep their
        ' length and contents, so lengths across the class no longer match afterwards.
        ReDim mintKAISYA(-1)
        ReDim mintTENPO(-1)
        ReDim mlngCD(-1)
        ' mintDATE is in this subset, but neither SYOHN update binds it. Those updates stamp
        ' HENDATE instead.
        ReDim mintDATE(-1)
        ReDim mintSIIRE(-1)
        ReDim mdecUKINS(-1)
        ReDim mdecUKIN(-1)
        ReDim mdecDKINS(-1)
        ReDim mdecDKIN(-1)
        ReDim mintKOSDATE(-1)
        ReDim mintKOSTIME(-1)
        ReDim mintTNMTNO(-1)
        ReDim mstrPGMID(-1)
    End Sub
    ''' <summary>
    ''' Empties the same thirteen arrays that SubSyohn配列_ReDimHinban sizes. mintTENPO and mlngCD are
    ''' not among them and keep their old length.
    ''' </summary>
    Public Sub SubSyohn配列_ClearHinban()
        ' Only the arrays used for product number data are cleared. The others keep their old
        ' length and contents.
        ReDim mintKAISYA(-1)
        ' Unlike the LastSiire set, this one has no store or code array. After using only the
        ' Hinban subs, mintTENPO and mlngCD can differ in length from mintKAISYA, and the SYOHN
        ' updates bind all three.
        ReDim mintMAKER(-1)
        ReDim mstrHINBAN(-1)
        ReDim mstrNM(-1)
        ReDim mintKISETU(-1)
        ReDim mdecUKIN(-1)
        ReDim mintITAK(-1)
        ReDim mintSETDATE(-1)
        ReDim mintHENDATE(-1)
        ReDim mintKOSDATE(-1)
        ReDim mintKOSTIME(-1)
        ReDim mintTNMTNO(-1)
        ReDim mstrPGMID(-1)
    End Sub
#End Region
#Region "ReDim"
    ''' <summary>
    ''' Sizes every array that SubSyohn配列_Clear empties to one upper bound, so index i means the
    ''' same product in all of them. Both SYOHN update methods rely on this. For a batch of n
    ''' products, pass n - 1: for example, 3 products give intI = 2.
    ''' </summary>
    Public Sub SubSyohn配列_ReDim(ByVal intI As Integer)


        ' ReDim without Preserve discards the old contents. Numbers become 0 and strings become
        ' Nothing. intI is the upper bound, not the count: intI = 4 gives indices 0 to 4, which is
        ' 5 elements, and intI = -1 gives empty arrays.
        ReDim mintKAISYA(intI)
        ReDim mintTENPO(intI)
        ReDim mlngCD(intI)
        ReDim mlngSCD(intI)
        ReDim mstrNM(intI)
        ReDim mstrKANA(intI)
        ReDim mstrKIKAKU(intI)
        ReDim mintBUMON(intI)
        ReDim mintMAKER(intI)
        ReDim mintCLASS(intI)
        ReDim mintREPOT(intI)
        ReDim mstrHINBAN(intI)
        ReDim mstrCOLOR(intI)
        ReDim mstrSSIZE(intI)
        ReDim mintURITAX(intI)
        ReDim mintSIRTAX(intI)
        ReDim mintITAK(intI)
        ReDim mintSETKUB(intI)
        ReDim mintNKUBN1(intI)
        ReDim mintNKUBN2(intI)
        ReDim mintPBAISU(intI)
        ' mintMIX is sized here but in neither subset sub, so FncSyohn_UpDate配列_H1218NI depends on
        ' this full ReDim.
        ReDim mintMIX(intI)
        ReDim mintTANABAN(intI)
        ReDim mlngTANTO(intI)
        ReDim mintSYUKYU(intI)
        ReDim mdecDOSUU(intI)
        ReDim mdecYOURYOU(intI)
        ReDim mdecIRISUU(intI)
        ReDim mintTANI(intI)
        ReDim mdecTEIKA(intI)
        ReDim mdecIDKIN(intI)
        ReDim mintSIIRE(intI)
        ReDim mdecUKINS(intI)
        ReDim mdecUKIN(intI)
        ReDim mdecDKINS(intI)
        ReDim mdecDKIN(intI)
        ReDim mdecTUKINS(intI)
        ReDim mdecTUKIN(intI)
        ReDim mdecTDKINS(intI)
        ReDim mdecTDKIN(intI)
        ReDim mintSIIRE1(intI)
        ReDim mdecUKINS1(intI)
        ReDim mdecUKIN1(intI)
        ReDim mdecDKINS1(intI)
        ReDim mdecDKIN1(intI)
        ReDim mintSIIRE2(intI)
        ReDim mdecUKINS2(intI)
        ReDim mdecUKIN2(intI)
        ReDim mdecDKINS2(intI)
        ReDim mdecDKIN2(intI)
        ReDim mdecKUKIN1(intI)
        ReDim mdecKUKIN2(intI)
        ReDim mdecKUKIN3(intI)
        ReDim mintUDATE(intI)
        ReDim mintSSDATE(intI)
        ReDim mintESDATE(intI)
        ReDim mintCOLONO(intI)
        ReDim mintSIZENO(intI)
        ReDim mintKISETU(intI)
        ReDim mintGENKA(intI)
        ReDim mintPRES(intI)
        ReDim mintKIKAKCD1(intI)
        ReDim mintKIKAKCD2(intI)
        ReDim mintKIKAKCD3(intI)
        ReDim mintKIKAKCD4(intI)
        ReDim mintKIKAKCD5(intI)
        ReDim mintKIKAKCD6(intI)
        ReDim mintHINKUBN1(intI)
        ReDim mintHINKUBN2(intI)
        ReDim mdecZKOSU(intI)
        ReDim mdecZDKEI(intI)
        ReDim mdecZUKEI(intI)
        ReDim mstrOPEN1(intI)
        ReDim mintKINKYU(intI)
        ReDim mintKDATE(intI)
        ReDim mdecHUkin1(intI)
        ReDim mdecHUkin1S(intI)
        ReDim mdecHUkin2(intI)
        ReDim mdecHUkin2S(intI)
        ReDim mdecHUkin3(intI)
        ReDim mdecHUkin3S(intI)
        ReDim mdecHUkin4(intI)
        ReDim mdecHUkin4S(intI)
        ReDim mdecHUkin5(intI)
        ReDim mdecHUkin5S(intI)
        ReDim mdecHUkin6(intI)
        ReDim mdecHUkin6S(intI)
        ReDim mdecHUkin7(intI)
        ReDim mdecHUkin7S(intI)
        ReDim mdecHUkin8(intI)
        ReDim mdecHUkin8S(intI)
        ReDim mdecHUkin9(intI)
        ReDim mdecHUkin9S(intI)
        ReDim mdecHUkin10(intI)
        ReDim mdecHUkin10S(intI)
        ReDim mintHTDATE(intI)
        ReDim mintSMDATE(intI)
        ReDim mstrMEMO(intI)
        ReDim mintNBRitu(intI)
        ReDim mintHMINSUU(intI)
        ReDim mintHMAXSUU(intI)
        ReDim mstrGAZOU(intI)
        ReDim mintHINBAN_N(intI)
        ReDim mintCOLOR_N(intI)
        ReDim mintHKOSU(intI)
        ReDim mintHCDATE(intI)
        ReDim mintBHDATE(intI)
        ReDim mintMenKubn(intI)
        ReDim mintFPOINT(intI)
        ReDim mstrMEMO2(intI)
        ReDim mstrMEMO3(intI)
        ReDim mintTAXNO_D(intI)
        ReDim mintTAXNO(intI)
        ReDim mintTAXNO2(intI)
        ReDim mdecUKINS_K2(intI)
        ReDim mdecUKIN_K2(intI)
        ReDim mdecUKINS1_K2(intI)
        ReDim mdecUKIN1_K2(intI)
        ReDim mdecUKINS2_K2(intI)
        ReDim mdecUKIN2_K2(intI)
        ReDim mintSETDATE(intI)
        ReDim mintHENDATE(intI)
        ReDim mintDELDATE(intI)
        ReDim mintKOSDATE(intI)
        ReDim mintKOSTIME(intI)
        ' mintTNMTNO and mstrPGMID are sized here and in both subset subs, so every sizing path
        ' leaves them at the bound it was given.
        ReDim mintTNMTNO(intI)
        ReDim mstrPGMID(intI)
        ReDim mintDATE(intI)
    End Sub
    ''' <summary>
    ''' Sizes the same thirteen arrays that SubSyohn配列_ClearLastSiire empties, including the keys
    ''' mintKAISYA, mintTENPO and mlngCD, to one upper bound. For example, intI = 9 gives ten slots
    ''' each. The subset lacks mintHENDATE, mintMIX and the stock arrays, so on its own it does not
    ''' prepare data for either SYOHN update.
    ''' </summary>
    Public Sub SubSyohn配列_ReDimLastSiire(ByVal intI As Integer)
        ' Sizes only the last purchase subset. Arrays outside it keep their previous length, so
        ' mixing this sub with the full-array methods needs matching sizes set separately.
        ReDim mintKAISYA(intI)
        ReDim mintTENPO(intI)
        ReDim mlngCD(intI)
        ' mintDATE is in this subset and in the full ReDim, but not in the Hinban subset.
        ReDim mintDATE(intI)
        ReDim mintSIIRE(intI)
        ReDim mdecUKINS(intI)
        ReDim mdecUKIN(intI)
        ReDim mdecDKINS(intI)
        ReDim mdecDKIN(intI)
        ReDim mintKOSDATE(intI)
        ReDim mintKOSTIME(intI)
        ReDim mintTNMTNO(intI)
        ReDim mstrPGMID(intI)
    End Sub
    ''' <summary>
    ''' Sizes mintKAISYA and twelve more arrays. mintTENPO and mlngCD are not among them, so rows
    ''' sized this way carry no store or code of their own.
    ''' </summary>
    Public Sub SubSyohn配列_ReDimHinban(ByVal intI As Integer)
        ' Sizes only the product number subset, with the same intI rule as SubSyohn配列_ReDim. The
        ' other arrays are left as they were.
        ReDim mintKAISYA(intI)
        ReDim mintMAKER(intI)
        ReDim mstrHINBAN(intI)
        ReDim mstrNM(intI)
        ReDim mintKISETU(intI)
        ' mdecUKIN is in both this subset and the LastSiire subset, as are mintKAISYA,
        ' mintKOSDATE, mintKOSTIME, mintTNMTNO and mstrPGMID. Resizing either subset discards
        ' whatever the other filled in these shared arrays.
        ReDim mdecUKIN(intI)
        ReDim mintITAK(intI)
        ReDim mintSETDATE(intI)
        ReDim mintHENDATE(intI)
        ReDim mintKOSDATE(intI)
        ReDim mintKOSTIME(intI)
        ReDim mintTNMTNO(intI)
        ReDim mstrPGMID(intI)
    End Sub
#End Region

End Class
