''' <summary>
''' Modal backup dialog that can only be closed through one of its three buttons. FormClosing
''' cancels every close while b2Clo is False, and each button path sets it just before calling
''' Me.Close. The two upload buttons share aSky_CldBak and differ only in whether a result message
''' is shown. A successful upload also sets the shared b0CldBak flag.
''' </summary>
Public Class BackupPromptForm
    Private Const z2FrmTtl As String = "クラウドバックアップ"
    ''' <summary>
    ''' Only button handlers set this flag to True, right before closing.
    ''' </summary>
    Private b2Clo As Boolean = False                                            'ダイアログClose可（通常ボタン）

    Private Sub BackupPromptForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If b2Clo = False Then                                                   'ダイアログClose不可
            ' Cancelling here also blocks the title-bar close button and any other close request
            ' made before a button has been handled.
            e.Cancel = True                                                     '終了しない

            q0Msg = "ダイアログ内のいずれかのボタンを選んでください。"
            q0Ttl = "■ クラウドバックアップ ■"
            n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 30, True)
        End If
    End Sub

    Private Sub BackupPromptForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        a_FrmHid(Me, True)                                                      'フォーム非表示
        aSky_Prp()                                                              'Property
    End Sub

    Private Sub BackupPromptForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        a_FrmCtr(Me, False)                                                     'フォーム中央寄せ
        Cursor = Cursors.Default
    End Sub


    Private Sub RecommendedDialogButton_Click(sender As Object, e As EventArgs) Handles RecommendedDialogButton.Click
        aSky_CldBak(True)
    End Sub

    Private Sub RecommendedCloseButton_Click(sender As Object, e As EventArgs) Handles RecommendedCloseButton.Click
        aSky_CldBak(False)
    End Sub

    Private Sub SkipBackupButton_Click(sender As Object, e As EventArgs) Handles SkipBackupButton.Click
        ' The reminder leads with the text held in o0App.qCldBaq, followed by fixed lines asking
        ' the user to run the recommended backup next time.
        q0Msg = o0App.qCldBaq & vbCrLf & vbCrLf & vbCrLf &
                "万が一の事態に備え、クラウドバックアップは大切な処理となります。" & vbCrLf &
                "次回以降は、推奨処理を実行していただけますよう お願い申しあげます。"
        q0Ttl = "■ クラウドバックアップ ■"
        n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 30, True)

        b2Clo = True                                                            'ダイアログClose可（通常ボタン）
        Me.Close()
    End Sub

    Private Sub aSky_CldBak(ByVal bDiaEnd As Boolean)
        Dim bUpl As Boolean = False
        Dim nErrSky As Integer = 0
        Dim qErrSky As String = ""

        ' Hiding first keeps the prompt off screen while the upload runs and while any result
        ' message is shown.
        Me.Hide()                                                               'フォーム非表示

        ' nErrSky is read afterwards only for the failure message; qErrSky is not used in this
        ' form.
        bUpl = CloudClient.bSky_UplCldBak3(nErrSky, qErrSky)                   'クラウドバックアップ(ZIP・メールパス指定) 終了コード（成功:=True+失敗:=False）

        ' A failed upload leaves b0CldBak at whatever value it already had.
        If bUpl = True Then                                                   'ZIP・メール正常終了でクラウドバックアップしないマクロ処理に移行
            b0CldBak = True
        End If

        ' When bDiaEnd is False (RecommendedCloseButton), both the success and failure messages
        ' are skipped.
        If bDiaEnd = True Then
            If bUpl = True Then
                q0Msg = "クラウドバックアップが成功しました。"
                q0Ttl = "■ クラウドバックアップ成功 ■"
                n0Dmy = MessageBoxForm.n_MsgBox(1, q0Msg, q0Ttl, 900, True)
            Else
                q0Msg = "クラウドバックアップを終了しました(" & nErrSky.ToString & ")。"
                q0Ttl = "■ クラウドバックアップ終了 ■"
                n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 900, True)
            End If
        End If

        ' This must come before Close, or FormClosing would cancel it and show the prompt again.
        b2Clo = True                                                            'ダイアログClose可（通常ボタン）
        Me.Close()
    End Sub

    Private Sub aSky_Prp()
        With o0App
            ' o0App.qCldBak and o0App.qCldBax are shown on two separate lines.
            LastBackupLabel.Text = "前回クラウドバックアップ日付：" & .qCldBak & vbCrLf & .qCldBax

            Me.Text = "「" & z2FrmTtl & "」"

            Me.TopMost = True
        End With
    End Sub


End Class
