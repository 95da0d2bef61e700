Namespace Global.clsSSYOHN

    ''' <summary>
    ''' SSYOHN側のクラス。mclsSYOHN配列はフィールドとして持つだけで、メンバーは呼ばない。
    ''' </summary>
    Public Class mclsSSYOHN
    End Class

End Namespace
