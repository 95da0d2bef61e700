Namespace Global.clsCommDB

    ''' <summary>
    ''' 共通DB処理のうち、SQL実行の失敗を記録するログ出力。
    ''' ログは実行中プログラムのフォルダの LOG/&lt;プログラムID&gt;.log に一行ずつ追記する。
    ''' </summary>
    Public Class mclsCommDB

        '-------------------------------------------------------------------------------
        ' 機能      : エラーログ出力（対話実行用）。ログに追記し、標準エラーにも出す
        '-------------------------------------------------------------------------------
        Public Sub psbログ出力ERR(ByVal strPGMID As String, ByVal strMsg As String, ByVal ex As Exception)
            ' The file is appended before anything is printed, so an exception from the append
            ' means nothing reaches standard error.
            Console.Error.WriteLine(FncLog追記(strPGMID, strMsg, ex))
        End Sub

        '-------------------------------------------------------------------------------
        ' 機能      : エラーログ出力（自動実行用）。ログに追記するだけ
        '-------------------------------------------------------------------------------
        Public Sub psbログ出力ERR_LOG(ByVal strPGMID As String, ByVal strMsg As String, ByVal ex As Exception)
            ' The returned line is discarded.
            FncLog追記(strPGMID, strMsg, ex)
        End Sub

        ' 日時・プログラムID・メッセージ（例外があればその内容も）を一行にして追記し、その行を返す
        Private Function FncLog追記(ByVal strPGMID As String, ByVal strMsg As String, ByVal ex As Exception) As String
            ' The folder sits under the application's base directory, so logs do not depend on the
            ' working directory.
            Dim strDir As String = IO.Path.Combine(AppContext.BaseDirectory, "LOG")
            ' Fields are tab-separated, with local time on a 24-hour clock.
            Dim strLine As String = Now.ToString("yyyy/MM/dd HH:mm:ss") & vbTab & strPGMID & vbTab & strMsg
            If ex IsNot Nothing Then strLine &= vbTab & ex.Message
            ' This does nothing when the folder already exists, so it can run on every call.
            IO.Directory.CreateDirectory(strDir)
            ' Each program ID gets its own file. A message containing line breaks spans several
            ' lines.
            IO.File.AppendAllText(IO.Path.Combine(strDir, strPGMID & ".log"), strLine & Environment.NewLine)
            Return strLine
        End Function

    End Class

End Namespace
