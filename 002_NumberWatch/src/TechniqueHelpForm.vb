''' <summary>
''' A help dialog that styles itself with a fixed title and message while loading, then on first
''' display focuses the close button, centres itself and resets the pointer; its two buttons either
''' close it or open a web page.
''' </summary>
Public Class TechniqueHelpForm

#Region "ini"

    ''' <summary>
    ''' Passed to InputHelper.StyleForm in aTec_Prp.
    ''' </summary>
    Const z2FrmTtl = "改善テクニック表示"                          'フォームタイトル
    ''' <summary>
    ''' Shown through StatusLabel by the same StyleForm call.
    ''' </summary>
    Const z2FrmMsg = "　うまく数値が読み取れない場合、ここのテクニックを参考にしてください。"   'フォームメッセージ

#End Region

#Region "TechniqueHelpForm_Load"

    Private Sub TechniqueHelpForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' フォーム非表示
        AppFileHelpers.a_FrmHid(Me, True)

        ' プロパティ設定
        Call aTec_Prp()

    End Sub

#End Region

#Region "TechniqueHelpForm_Shown"

    Private Sub TechniqueHelpForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' ボタンフォーカス設定
        BtnClo1.Focus()

        ' フォーム中央表示
        AppFileHelpers.a_FrmCtr(Me, False)

        ' ポインタ設定
        Cursor = Cursors.Default

    End Sub

#End Region

#Region "BtnClo1_Click"

    Private Sub BtnClo1_Click(sender As Object, e As EventArgs) Handles BtnClo1.Click

        ' フォームを閉じる
        Me.Close()

    End Sub

#End Region

#Region "RequestButton_Click"

    Private Sub RequestButton_Click(sender As Object, e As EventArgs) Handles RequestButton.Click

        ' URL起動処理
        AppFileHelpers.b0Dmy = InputHelper.OpenWebsite(True, "https://www.vendor.example/qfrm/SslSmb.html", False)

    End Sub


#End Region

#Region "aTec_Prp"

    Private Sub aTec_Prp()

        ' フォーム設定処理
        Call InputHelper.StyleForm(Me, StatusLabel, z2FrmTtl, z2FrmMsg)

    End Sub

#End Region

End Class
