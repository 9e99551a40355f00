''' <summary>
''' Runs a two-stage network speed check: it downloads a test archive over FTP into a local
''' temporary folder, then uploads that same file back under a new name, timing each transfer with a
''' Stopwatch. The selected radio button decides which of two test files is used and which threshold
''' table grades the result. Each successful transfer writes its start time, end time, elapsed text,
''' verdict and letter rank into one column of ResultSpread, with download in column 1 and upload in
''' column 2. The buttons are disabled for the run and restored afterwards, and the temporary folder
''' is removed whether or not the transfers succeed.
''' </summary>
Public Class SpeedTestForm

    Private Const z2FrmTtl As String = "通信速度確認"
    Private Const z2FrmMsg As String = "　［計測開始］をクリックして、通信速度をご確認ください。"

    ''' <summary>
    ''' qSpd_FilSiz returns these size codes and qSpd_Jdg matches them; any code other than S is
    ''' graded with the large-file table.
    ''' </summary>
    Private Const z2SizL = "L"
    Private Const z2SizS = "S"

    Private Sub spd1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        a_FrmHid(Me, True)

        aSpd_Prp()

    End Sub

    Private Sub spd1_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        a_FrmCtr(Me, False)

        Me.BtnStt1.Focus()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub BtnClo1_Click(sender As Object, e As EventArgs) Handles BtnClo1.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Clears the same five-row, two-column result block that a new measurement clears before it
    ''' starts.
    ''' </summary>
    Private Sub BtnRst1_Click(sender As Object, e As EventArgs) Handles BtnRst1.Click

        Call aXss_Cls(Me.ResultSpread, 1, 1, 5, 2, True)

    End Sub

    Private Sub BtnStt1_Click(sender As Object, e As EventArgs) Handles BtnStt1.Click

        Call aSpd_Stt()

    End Sub

    ''' <summary>
    ''' Called once from Load to set up the result grid's colours and label formatting, and the
    ''' initial status and title text.
    ''' </summary>
    Private Sub aSpd_Prp()

        Call aXss_Ini(Me.ResultSpread, 2, True, True, True, False, False, False, False, True, True)
        Call aXss_ClrDef(o0XssClrA)
        Call aXss_ClrXss(Me.ResultSpread, o0XssClrA, 1, 1)
        Me.ResultSpread.ActiveSheet.GrayAreaBackColor = Me.BackColor
        Call aXss_FmtLbl(Me.ResultSpread, -1, -1, True, False, Nothing)

        StatusLabel.Text = z2FrmMsg
        Me.Text = "「" & z2FrmTtl & "」"

    End Sub

    Private Sub aSpd_Stt()

        Dim nRetErr As Integer = 0
        Dim qRetErr As String = ""
        Dim qFilSpd As String = ""
        Dim qFilSiz As String = ""

        ' This is read before the buttons are disabled, so the radio selection at click time
        ' decides the file for both transfers; qFilSpd receives the file name by reference.
        qFilSiz = qSpd_FilSiz(qFilSpd)

        Me.Cursor = Cursors.WaitCursor

        StatusLabel.Text = "　計測中です。 時間を要しますので、お待ちください・・・"
        StaStr1.Refresh()

        With DisplayLabel
            .BackColor = Color.SaddleBrown
            .Refresh()
        End With

        ' Disabling all three buttons stops a second run or a close from starting while the
        ' blocking transfers run.
        BtnClo1.Enabled = False
        BtnStt1.Enabled = False
        BtnRst1.Enabled = False

        ' Row 4 shows a placeholder until each transfer overwrites it, so a failed transfer leaves
        ' the placeholder in its column.
        Call aXss_Cls(Me.ResultSpread, 1, 1, 5, 2, True)
        Call aXss_SetTxt(Me.ResultSpread, 4, 1, "　計測中です・・・")
        Call aXss_SetTxt(Me.ResultSpread, 4, 2, "　計測中です・・・")

        ' Upload用の一時フォルダーを作成する

        Call a_DelTmp("C:/ProgramWxTmp/")
        ' The folder is emptied and recreated so the download lands in a fresh location, which the
        ' upload then reads from.
        b0Dmy = CreateFolder("C:/ProgramWxTmp/", 0, "")

        ' Download開始

        If bSpd_SttDwl(qFilSiz, qFilSpd, nRetErr, qRetErr) = False Then
            ' The upload is attempted only after a successful download, because it sends the file
            ' the download just saved.
            q0Msg = "ダウンロードで、エラーが発生しました。" & vbCrLf & vbCrLf & _
                    "エラー内容(" & nRetErr.ToString & ")： " & qRetErr
            q0Ttl = "■ 通信速度確認エラー ■"
            n0Dmy = My.Forms.MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)
        Else

            Call a_DoEvents()

            ' Upload開始

            If bSpd_SttUpl(qFilSiz, qFilSpd, nRetErr, qRetErr) = False Then
                q0Msg = "アップロードで、エラーが発生しました。" & vbCrLf & vbCrLf & _
                        "エラー内容(" & nRetErr.ToString & ")： " & qRetErr
                q0Ttl = "■ 通信速度確認エラー ■"
                n0Dmy = My.Forms.MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)
            End If
        End If

        ' テスト用ファイル削除

        b0Dmy = b_FilDel("C:/ProgramWxTmp/" & qFilSpd, 0, "")

        ' Upload用の一時フォルダーを削除する

        Call a_DelTmp("C:/ProgramWxTmp/")

        ' UI restoration runs on both the success and the error path, after the test file and
        ' folder are removed.
        DisplayLabel.BackColor = Color.DarkSlateGray
        BtnClo1.Enabled = True
        With BtnStt1
            .Enabled = True
            .Focus()
        End With
        BtnRst1.Enabled = True
        StatusLabel.Text = z2FrmMsg
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Returns True only when the FTP download succeeds; on failure nRetErr and qRetErr carry the
    ''' error from b_WebFtpDwl and no grid cells are written.
    ''' </summary>
    Private Function bSpd_SttDwl(qFilSiz As String, qFilSpd As String, ByRef nRetErr As Integer, ByRef qRetErr As String) As Boolean

        bSpd_SttDwl = False

        Dim nRetSec As Integer = 0
        Dim qRetRnk As String = ""
        Dim qRetTxt As String = ""
        Dim qTmeStt As String = ""
        Dim qTmeEnd As String = ""
        Dim qSpdSec As String = ""
        Dim oSpd As New Stopwatch

        ' The wall-clock start is taken just before the stopwatch starts, so the displayed times
        ' bracket the measured interval.
        qTmeStt = q_Tme(-1)

        With oSpd
            .Start()

            If b_WebFtpDwl(q0SkyFtpSpdRot, _
                           "YOUR_FTP_USER", _
                           "YOUR_FTP_PASSWORD", _
                           "C:/ProgramWxTmp/", _
                           qFilSpd, _
                           nRetErr, _
                           qRetErr) = True Then

                qTmeEnd = q_Tme(-1)

                .Stop()
                qSpdSec = oSpd.Elapsed.ToString
                ' TimeSpan text has the form hh:mm:ss.fffffff; if q_StrMid works like Mid,
                ' starting at position 4 drops the hours, so 00:00:03.1234567 becomes
                ' 00:03.1234567秒.
                qSpdSec = q_StrMid(qSpdSec, 4, qSpdSec.Length, 0) & "秒"
                oSpd = Nothing

                ' Joins the two minute digits with the two second digits, so 00:03 gives 0003 and
                ' 01:05 gives 0105, and the grade is judged on that joined value.
                nRetSec = n_Cchg(q_StrLft(qSpdSec, 2, 0) & q_StrMid(qSpdSec, 4, 2, 0))
                qRetTxt = qSpd_Jdg("dwl", qFilSiz, nRetSec, qRetRnk)

                ' 計測結果を表示

                Call aXss_SetTxt(Me.ResultSpread, 1, 1, qTmeStt)
                Call aXss_SetTxt(Me.ResultSpread, 2, 1, qTmeEnd)
                Call aXss_SetTxt(Me.ResultSpread, 3, 1, qSpdSec)
                Call aXss_SetTxt(Me.ResultSpread, 4, 1, qRetTxt)
                Call aXss_SetTxt(Me.ResultSpread, 5, 1, qRetRnk)

                bSpd_SttDwl = True

            End If

        End With

    End Function

    ''' <summary>
    ''' Follows the download path, but sends the downloaded file to another FTP location under a
    ''' generated name and writes into column 2.
    ''' </summary>
    Private Function bSpd_SttUpl(qFilSiz As String, qFilSpd As String, ByRef nRetErr As Integer, ByRef qRetErr As String) As Boolean

        bSpd_SttUpl = False

        Dim nRetSec As Integer = 0
        Dim qRetRnk As String = ""
        Dim qRetTxt As String = ""
        Dim qTmeStt As String = ""
        Dim qTmeEnd As String = ""
        Dim qSpdSec As String = ""
        Dim oSpd As New Stopwatch
        Dim qFilRen As String = ""

        ' アップロードテスト用のファイル名は重複回避のため、適当に名前を変更（ファイル名表示部を削除）

        qFilRen = n_Dte("now").ToString & "_" & n_Tme("now").ToString & "_" & Environment.MachineName & ".tmp"

        qTmeStt = q_Tme(-1)

        With oSpd
            .Start()

            ' The local file qFilSpd is sent under the remote name qFilRen, which is built from
            ' the date, the time and the machine name.
            If b_WebFtpUplRen(q0SkyFtpSpdTst, _
                                 "YOUR_FTP_USER", _
                                 "YOUR_FTP_PASSWORD", _
                                 "C:/ProgramWxTmp/", _
                                 qFilSpd, _
                                 qFilRen, _
                                 nRetErr, _
                                 qRetErr) = True Then

                qTmeEnd = q_Tme(-1)

                .Stop()
                qSpdSec = oSpd.Elapsed.ToString
                qSpdSec = q_StrMid(qSpdSec, 4, qSpdSec.Length, 0) & "秒"
                oSpd = Nothing

                nRetSec = n_Cchg(q_StrLft(qSpdSec, 2, 0) & q_StrMid(qSpdSec, 4, 2, 0))
                qRetTxt = qSpd_Jdg("upl", qFilSiz, nRetSec, qRetRnk)

                ' 計測結果を表示

                Call aXss_SetTxt(Me.ResultSpread, 1, 2, qTmeStt)
                Call aXss_SetTxt(Me.ResultSpread, 2, 2, qTmeEnd)
                Call aXss_SetTxt(Me.ResultSpread, 3, 2, qSpdSec)
                Call aXss_SetTxt(Me.ResultSpread, 4, 2, qRetTxt)
                Call aXss_SetTxt(Me.ResultSpread, 5, 2, qRetRnk)

                bSpd_SttUpl = True

            End If

        End With

    End Function

    ''' <summary>
    ''' Returns the size code and, through qRetFil, the matching test file name; the small file is
    ''' used only when SmallFileRadio is checked.
    ''' </summary>
    Private Function qSpd_FilSiz(ByRef qRetFil As String) As String

        qSpd_FilSiz = ""

        If SmallFileRadio.Checked = True Then

            qSpd_FilSiz = z2SizS
            qRetFil = "testS.zip"

        Else

            qSpd_FilSiz = z2SizL
            qRetFil = "testL.zip"

        End If

    End Function

    ''' <summary>
    ''' Builds a verdict from a direction prefix (none for an unknown qKnd) and a speed phrase, and
    ''' returns a full-width rank from S down to D through qRetRnk.
    ''' </summary>
    Private Function qSpd_Jdg(qKnd As String, qFilSiz As String, nSec As Integer, ByRef qRetRnk As String) As String

        qSpd_Jdg = ""

        Select Case qKnd
            Case "dwl"
                qSpd_Jdg &= "ダウンロードは、"
            Case "upl"
                qSpd_Jdg &= "アップロードは、"
        End Select

        Select Case qFilSiz
            Case z2SizS

                ' The integer ranges cover every value, so a rank is always set; for example, nSec
                ' 7 falls in 6 To 12 and yields rank B.
                Select Case nSec
                    Case Is < 1
                        qSpd_Jdg &= "かなり高速です。快適に使用できます。"
                        qRetRnk = "Ｓ"
                    Case 1 To 5
                        qSpd_Jdg &= "高速です。通常使用できます。"
                        qRetRnk = "Ａ"
                    Case 6 To 12
                        qSpd_Jdg &= "普通速度です。処理に少し待ち時間が発生しそうです。"
                        qRetRnk = "Ｂ"
                    Case 13 To 21
                        qSpd_Jdg &= "低速です。通信環境の改善が必要です。"
                        qRetRnk = "Ｃ"
                    Case Is > 21
                        qSpd_Jdg &= "かなり低速です。通信エラーが発生します。"
                        qRetRnk = "Ｄ"
                End Select

            Case Else

                ' The large-file bands are wider: nSec 15 lies in 11 To 20 and gives B, while 41
                ' or more gives D.
                Select Case nSec
                    Case Is < 2
                        qSpd_Jdg &= "かなり高速です。快適に使用できます。"
                        qRetRnk = "Ｓ"
                    Case 2 To 10
                        qSpd_Jdg &= "高速です。通常使用できます。"
                        qRetRnk = "Ａ"
                    Case 11 To 20
                        qSpd_Jdg &= "普通速度です。処理に少し待ち時間が発生しそうです。"
                        qRetRnk = "Ｂ"
                    Case 21 To 40
                        qSpd_Jdg &= "低速です。通信環境の改善が必要です。"
                        qRetRnk = "Ｃ"
                    Case Is > 40
                        qSpd_Jdg &= "かなり低速です。通信エラーが発生します。"
                        qRetRnk = "Ｄ"
                End Select

        End Select

    End Function

End Class
