Imports System.Text.RegularExpressions

''' <summary>
''' Runs the tesseract command-line OCR engine as a child process to read one line of numbers from
''' an image, and keeps the version, status, raw output, image path and timing in module fields.
''' aOcr_Exe probes the engine with --version. aOcr_CtlInn reads an image into the stored output,
''' and qOcr_CtlNum then pulls a signed decimal out of that output. Every engine call goes through
''' bOcr_Run, which records the process so that aOcr_CtlEnd can kill it.
''' </summary>
Module OcrHelper
    '【暫定】日本語変換付き英数字取得処理（ＯＣＲ、命令送信版）
    '　OCRエンジン（tesseract-ocr）へ命令を送り、画像の数値部分を取得する

    Private Const z2OcrCmd As String = "tesseract"                                     'OCRエンジン
    ''' <summary>
    ''' The call site puts the quoted image path in front of these arguments. Then "stdout" sends
    ''' the text to standard output instead of a file, --psm 7 treats the image as a single text
    ''' line, and the whitelist limits recognition to digits, point, minus and comma.
    ''' </summary>
    Private Const z2OcrArg As String = " stdout --psm 7 -l eng -c tessedit_char_whitelist=0123456789.-,"
    Private Const z2OcrTmo As Integer = 5000                                            'タイムアウト（ミリ秒）

    Private q2OcrVer As String = ""         'エンジン版（""=未確認）
    Private q2OcrSts As String = "未起動"   '状態
    Private q2OcrTxt As String = ""         '読取結果（エンジンの出力そのまま）
    Private q2OcrPng As String = ""         '最終読取画像
    Private m2OcrMs As Long = 0             '最終読取時間（ミリ秒）
    Private o2OcrPrc As Process = Nothing   '実行中のエンジン

    'OCR開始：エンジンの有無と版を確認する（エラーは状態に記録）
    Public Sub aOcr_Exe(ByVal qAppPth As String)
        Dim qTxt As String = ""
        If bOcr_Run("--version", qTxt) AndAlso qTxt <> "" Then
            q2OcrVer = qTxt.Split(ControlChars.Lf)(0).Trim
            q2OcrSts = "待機"
        Else
            q2OcrVer = ""
            q2OcrSts = "未導入"
        End If
    End Sub

    'OCR入力：画像ファイルを読み取り、結果を保持する
    Public Sub aOcr_CtlInn(ByVal qPngPth As String)
        Dim oSw As Stopwatch = Stopwatch.StartNew
        q2OcrPng = qPngPth
        q2OcrSts = "実行中"
        ' The output is written straight into q2OcrTxt through ByRef. On failure it is reset, so
        ' qOcr_CtlNum returns "" and the error status is set.
        If bOcr_Run("""" & qPngPth & """" & z2OcrArg, q2OcrTxt) Then
            q2OcrSts = "待機"
        Else
            q2OcrTxt = ""
            q2OcrSts = "エラー"
        End If
        m2OcrMs = oSw.ElapsedMilliseconds
    End Sub

    'OCR数値：読取結果の数値部分（半角、符号・小数点付き、読めなければ""）
    Public Function qOcr_CtlNum() As String
        Dim oSb As New System.Text.StringBuilder
        For Each cChr As Char In q2OcrTxt
            ' Full-width forms U+FF01 to U+FF5E are shifted down by FEE0 hex to U+0021 to U+007E
            ' before filtering, so a full-width 5 (U+FF15) becomes "5" (U+0035).
            If cChr >= "！"c AndAlso cChr <= "～"c Then cChr = ChrW(AscW(cChr) - &HFEE0)  '全角→半角
            If "0123456789.-".IndexOf(cChr) >= 0 Then oSb.Append(cChr)                   '桁区切り・空白・単位を除く
        Next
        ' Only the first number is taken. Raw "1,234.5 kg" filters to "1234.5" and matches whole,
        ' "12-3" matches "12", and a lone "." has no digits, so it returns "".
        Dim oMat As Match = Regex.Match(oSb.ToString, "-?[0-9]+(\.[0-9]+)?")
        If oMat.Success Then Return oMat.Value
        Return ""
    End Function

    'OCR終了：実行中のエンジンを止める（未開始でも可）
    Public Sub aOcr_CtlEnd()
        Try
            If o2OcrPrc IsNot Nothing AndAlso Not o2OcrPrc.HasExited Then o2OcrPrc.Kill()
        Catch ex As Exception
        End Try
        q2OcrSts = "終了"
    End Sub

    'OCR確認：エンジンの状態を表示する
    Public Sub aOcr_CtlHow()
        MessageBoxForm.n_MsgBox(1, "エンジン：" & If(q2OcrVer = "", "未導入", q2OcrVer) & vbCrLf &
                                   "状態：" & q2OcrSts & vbCrLf &
                                   "画像：" & q2OcrPng & vbCrLf &
                                   "結果：" & q2OcrTxt.Trim & "（" & m2OcrMs & "ms）", "ＯＣＲ確認", 30)
    End Sub

    'OCR状態：状態表示用の短い文字列
    Public Function qOcr_CtlGet() As String
        Return q2OcrSts
    End Function

    'エンジン実行：標準出力を返す（起動失敗・タイムアウト・異常終了は False）
    Private Function bOcr_Run(ByVal qArg As String, ByRef qRetOut As String) As Boolean
        qRetOut = ""
        Try
            Dim oInf As New ProcessStartInfo(z2OcrCmd, qArg)
            With oInf
                .UseShellExecute = False
                .CreateNoWindow = True
                .RedirectStandardOutput = True
                .RedirectStandardError = True
                .EnvironmentVariables("OMP_THREAD_LIMIT") = "1"
            End With
            o2OcrPrc = Process.Start(oInf)
            With o2OcrPrc
                Dim oOut As Task(Of String) = .StandardOutput.ReadToEndAsync
                Dim oErr As Task(Of String) = .StandardError.ReadToEndAsync      '標準エラーも読み捨てる（詰まり防止）
                If Not .WaitForExit(z2OcrTmo) Then
                    .Kill()
                    Return False
                End If
                ' After an exit within the timeout, this untimed wait lets the redirected streams
                ' reach their end, so oOut.Result holds the full output.
                .WaitForExit()
                qRetOut = oOut.Result
                Return .ExitCode = 0
            End With
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
