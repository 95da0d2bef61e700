Imports clsCommDB
Imports clsSSYOHN

Partial Public Class mclsSYOHN配列

    '商品情報配列の定義
    '商品拡張変数

    '商品変数

    '商品情報配列の再定義
    Public Sub SubSyohn配列_Preserve(intI As Integer)
        ' intI is the new upper bound, not the count, so passing 4 gives five slots, 0 to 4.
        ' Values are kept up to the smaller of the old and new bound. Growing from three slots to
        ' five keeps 0 to 2 and fills 3 and 4 with 0, or Nothing for strings. Passing a smaller
        ' bound drops the tail.
        ReDim Preserve mintKAISYA(intI)     '会社
        ReDim Preserve mintTENPO(intI)      '店舗
        ReDim Preserve mlngCD(intI)         'CD
        ReDim Preserve mlngSCD(intI)         'CD
        ReDim Preserve mstrNM(intI)         '名称
        ReDim Preserve mstrKANA(intI)       'カナ
        ReDim Preserve mstrKIKAKU(intI)     '規格
        ReDim Preserve mintBUMON(intI)      '部門
        ReDim Preserve mintMAKER(intI)      'メーカ<MKANA>
        ReDim Preserve mintCLASS(intI)      '分類
        ReDim Preserve mintREPOT(intI)      'REPOT
        ReDim Preserve mstrHINBAN(intI)     '品番
        ReDim Preserve mstrCOLOR(intI)      '色名
        ReDim Preserve mstrSSIZE(intI)      'サイズ名
        ReDim Preserve mintURITAX(intI)     '売上税区分
        ReDim Preserve mintSIRTAX(intI)     '仕入税区分
        ReDim Preserve mintITAK(intI)       '委託区分
        ReDim Preserve mintSETKUB(intI)     'セット区分
        ReDim Preserve mintNKUBN1(intI)     '値入区分(1)
        ReDim Preserve mintNKUBN2(intI)     '値入区分(2)
        ReDim Preserve mintPBAISU(intI)     'Ｐバイヤス
        ReDim Preserve mintMIX(intI)        'ミックス
        ReDim Preserve mintTANABAN(intI)    '棚番
        ReDim Preserve mlngTANTO(intI)      '担当者
        ReDim Preserve mintSYUKYU(intI)     '週休
        ReDim Preserve mdecDOSUU(intI)      '導入個数
        ReDim Preserve mdecYOURYOU(intI)    '容量
        ReDim Preserve mdecIRISUU(intI)     '入数
        ReDim Preserve mintTANI(intI)       '単位
        ReDim Preserve mdecTEIKA(intI)      '定価
        ReDim Preserve mdecIDKIN(intI)      '移動平均金額
        ReDim Preserve mintSIIRE(intI)      '仕入先コード
        ReDim Preserve mdecUKINS(intI)      '売上金額（税抜き）Ｐ
        ReDim Preserve mdecUKIN(intI)       '売上金額（税込み）Ｐ
        ReDim Preserve mdecDKINS(intI)      '売上値引金額（税抜き）Ｐ
        ReDim Preserve mdecDKIN(intI)       '売上値引金額（税込み）Ｐ
        ReDim Preserve mdecTUKINS(intI)     '通常時売上金額（税抜き）Ｐ
        ReDim Preserve mdecTUKIN(intI)      '通常時売上金額（税込み）Ｐ
        ReDim Preserve mdecTDKINS(intI)     '通常時売上値引金額（税抜き）Ｐ
        ReDim Preserve mdecTDKIN(intI)      '通常時売上値引金額（税込み）Ｐ
        ReDim Preserve mintSIIRE1(intI)     '仕入先コード１
        ReDim Preserve mdecUKINS1(intI)     '売上金額（１）
        ReDim Preserve mdecUKIN1(intI)      '売上金額（１）
        ReDim Preserve mdecDKINS1(intI)     '売上値引金額（１）
        ReDim Preserve mdecDKIN1(intI)      '売上値引金額（１）
        ReDim Preserve mintSIIRE2(intI)     '仕入先コード２
        ReDim Preserve mdecUKINS2(intI)     '売上金額（２）
        ReDim Preserve mdecUKIN2(intI)      '売上金額（２）
        ReDim Preserve mdecDKINS2(intI)     '売上値引金額（２）
        ReDim Preserve mdecDKIN2(intI)      '売上値引金額（２）
        ReDim Preserve mdecKUKIN1(intI)     '繰越売上金額（前期分）
        ReDim Preserve mdecKUKIN2(intI)     '繰越売上金額（前々期分）
        ReDim Preserve mdecKUKIN3(intI)     '繰越売上金額（前々々期分以前）
        ReDim Preserve mintUDATE(intI)      '売上日
        ReDim Preserve mintSSDATE(intI)     '削除日
        ReDim Preserve mintESDATE(intI)     '要員削減日
        ReDim Preserve mintCOLONO(intI)     'カラーNo
        ReDim Preserve mintSIZENO(intI)     'サイズNo
        ReDim Preserve mintKISETU(intI)     '季節
        ReDim Preserve mintGENKA(intI)      '原価計上
        ReDim Preserve mintPRES(intI)       'プレミアム<PPOPSYUKBN>
        ReDim Preserve mintKIKAKCD1(intI)   '規格CD1
        ReDim Preserve mintKIKAKCD2(intI)   '規格CD2
        ReDim Preserve mintKIKAKCD3(intI)   '規格CD3
        ReDim Preserve mintKIKAKCD4(intI)   '規格CD4
        ReDim Preserve mintKIKAKCD5(intI)   '規格CD5
        ReDim Preserve mintKIKAKCD6(intI)   '規格CD6
        ReDim Preserve mintHINKUBN1(intI)   '品区分１
        ReDim Preserve mintHINKUBN2(intI)   '品区分２
        ReDim Preserve mdecZKOSU(intI)      '全区分個数
        ReDim Preserve mdecZDKEI(intI)      '全区分打数x入数の計
        ReDim Preserve mdecZUKEI(intI)      '全区分売上額の計
        ReDim Preserve mstrOPEN1(intI)      'オープン
        ReDim Preserve mintKINKYU(intI)     '緊急
        ReDim Preserve mintKDATE(intI)      '緊急変更->元に戻す
        ReDim Preserve mdecHUkin1(intI)     '売上金額１
        ReDim Preserve mdecHUkin1S(intI)    '店別計画
        ReDim Preserve mdecHUkin2(intI)     '売上金額２
        ReDim Preserve mdecHUkin2S(intI)    '　　"２
        ReDim Preserve mdecHUkin3(intI)     '売上金額３
        ReDim Preserve mdecHUkin3S(intI)    '　　"３
        ReDim Preserve mdecHUkin4(intI)     '売上金額４
        ReDim Preserve mdecHUkin4S(intI)    '　　"４
        ReDim Preserve mdecHUkin5(intI)     '売上金額５
        ReDim Preserve mdecHUkin5S(intI)    '　　"５
        ReDim Preserve mdecHUkin6(intI)     '売上金額６
        ReDim Preserve mdecHUkin6S(intI)    '　　"６
        ReDim Preserve mdecHUkin7(intI)     '売上金額７
        ReDim Preserve mdecHUkin7S(intI)    '　　"７
        ReDim Preserve mdecHUkin8(intI)     '売上金額８
        ReDim Preserve mdecHUkin8S(intI)    '　　"８
        ReDim Preserve mdecHUkin9(intI)     '売上金額９
        ReDim Preserve mdecHUkin9S(intI)    '　　"９
        ReDim Preserve mdecHUkin10(intI)    '売上金額１０
        ReDim Preserve mdecHUkin10S(intI)   '　　"１０
        ReDim Preserve mintHTDATE(intI)     '変更日付
        ReDim Preserve mintSMDATE(intI)     '要導入日付
        ReDim Preserve mstrMEMO(intI)       'メモ
        ReDim Preserve mintNBRitu(intI)     'ＮＢ率<PNBRITU>
        ReDim Preserve mintHMINSUU(intI)    '最低表示数
        ReDim Preserve mintHMAXSUU(intI)    '最大表示数
        ReDim Preserve mstrGAZOU(intI)      'メーカー
        ReDim Preserve mintHINBAN_N(intI)   '品番Ｎ
        ReDim Preserve mintCOLOR_N(intI)    'カラーＮ
        ReDim Preserve mintHKOSU(intI)      '入数
        ReDim Preserve mintHCDATE(intI)     '確定発注日
        ReDim Preserve mintBHDATE(intI)     '返品発注日
        ReDim Preserve mintMenKubn(intI)    '免税区分
        ReDim Preserve mintFPOINT(intI)     'フリーポイント
        ReDim Preserve mstrMEMO2(intI)      '印刷用メモ
        ReDim Preserve mstrMEMO3(intI)      'おまかせ用写真説明
        ReDim Preserve mintTAXNO_D(intI)    '消費税区分
        ReDim Preserve mintTAXNO(intI)      '外税区分
        ReDim Preserve mintTAXNO2(intI)     '内外税分設定区分[PTAXNO2]
        ReDim Preserve mdecUKINS_K2(intI)   '売上金額（税抜き）K2
        ReDim Preserve mdecUKIN_K2(intI)    '売上金額（税込み）K2
        ReDim Preserve mdecUKINS1_K2(intI)  '売上金額（１）K2
        ReDim Preserve mdecUKIN1_K2(intI)   '売上金額（１）K2
        ReDim Preserve mdecUKINS2_K2(intI)  '売上金額（２）K2
        ReDim Preserve mdecUKIN2_K2(intI)   '売上金額（２）K2
        ReDim Preserve mintSETDATE(intI)    '設定日付
        ReDim Preserve mintHENDATE(intI)    '変換日付
        ReDim Preserve mintDELDATE(intI)    '削除日付
        ReDim Preserve mintKOSDATE(intI)    '更新日
        ReDim Preserve mintKOSTIME(intI)    '更新時刻
        ReDim Preserve mintTNMTNO(intI)     'トランザクションNo
        ReDim Preserve mstrPGMID(intI)      'ＰＧＭＩＤ
        ReDim Preserve mintDATE(intI)       'DATE
    End Sub

    '商品変数の定義
    Public Sub SubSyohn配列_ClearSyohnH()
        ' ReDim with an upper bound of -1 leaves each array empty rather than Nothing, so Length
        ' is 0, UBound returns -1 and a For 0 To UBound loop runs no times. Only the arrays listed
        ' here are emptied. The rest, such as mlngSCD, mstrNM and mintDELDATE, keep their old
        ' length and contents, so index i no longer lines up across every array until they are
        ' resized again.
        ReDim mintKAISYA(-1)     '会社
        ReDim mintTENPO(-1)      '店舗
        ReDim mlngCD(-1)         'CD

        ReDim mintHKUBN(-1)         '販区
        ReDim mintHATEN(-1)         '発注点
        ReDim mdecHALOT(-1)         '発注ロット_稼働中
        ReDim mdecTZAIKO(-1)        '底在庫_実数
        ReDim mintZHADATE(-1)       '全店発注日
        ReDim mintHATDATE(-1)       '発注日付_出力用

        ' The stamp arrays are emptied here as well, so after this call they hold no update dates,
        ' times or transaction numbers until they are resized again.
        ReDim mintSETDATE(-1)    '設定日付
        ReDim mintHENDATE(-1)    '変換日付
        ReDim mintKOSDATE(-1)    '更新日
        ReDim mintKOSTIME(-1)    '更新時刻
        ReDim mintTNMTNO(-1)     'トランザクションNo
        ReDim mstrPGMID(-1)      'ＰＧＭＩＤ
    End Sub

    ''' <summary>
    ''' Without Preserve every listed array is replaced, so values already loaded in them are lost
    ''' and all slots start at 0 or Nothing. As in SubSyohn配列_Preserve, intI is the upper bound:
    ''' passing 9 gives ten slots.
    ''' </summary>
    Public Sub SubSyohn配列_RedimSyohnH(intI As Integer)
        ReDim mintKAISYA(intI)     '会社
        ReDim mintTENPO(intI)      '店舗
        ReDim mlngCD(intI)         'CD

        ReDim mintHKUBN(intI)         '販区
        ReDim mintHATEN(intI)         '発注点
        ReDim mdecHALOT(intI)         '発注ロット_稼働中
        ReDim mdecTZAIKO(intI)        '底在庫_実数
        ReDim mintZHADATE(intI)       '全店発注日
        ReDim mintHATDATE(intI)       '発注日付_出力用

        ' These stamp arrays start at 0 or Nothing for every slot, so a stamp read before it is
        ' set is 0, not the previous value.
        ReDim mintSETDATE(intI)    '設定日付
        ReDim mintHENDATE(intI)    '変換日付
        ReDim mintKOSDATE(intI)    '更新日
        ReDim mintKOSTIME(intI)    '更新時刻
        ReDim mintTNMTNO(intI)     'トランザクションNo
        ReDim mstrPGMID(intI)      'ＰＧＭＩＤ
    End Sub


End Class
