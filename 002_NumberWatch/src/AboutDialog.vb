Public Class AboutDialog
  Const z2FrmTtl = "バージョン情報"

  '----------------------------------------------------------------------------------------------------------------------------------[AboutDialog:フォームロード]
  Private Sub ver1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    AppFileHelpers.a_FrmHid(Me, True)
    ' Must run before aVer_SetCon, which writes into VersionSpread only after this method has
    ' initialised and styled it.
    aVer_Prp()
  End Sub

  '-------------------------------------------------------------------------------------------------------------------------------------------[AboutDialog:フォーム表示]
  Private Sub ver1_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
    aVer_SetCon()
    AppFileHelpers.a_FrmCtr(Me, False)
    ' Puts the cursor back to the default once the form has been filled and placed.
    Me.Cursor = System.Windows.Forms.Cursors.Default
  End Sub


  '--------------------------------------------------------------------------------------------------------------------------------------------[AboutDialog:ボタン_閉じる]
  Private Sub BtnClo1_Click(sender As Object, e As EventArgs) Handles BtnClo1.Click
    Me.Close()
  End Sub


  '--------------------------------------------------------------------------------------------------------------------------------------[AboutDialog:ピクチャー_アイコン]
  Private Sub PicImg1_Click(sender As Object, e As EventArgs) Handles PicImg1.Click
    ' The full version, 1.0.0.02.a; the detailed version in aVer_Prp, as in the other windows, shows its first 8 characters.
    AppFileHelpers.a_HidVer("『数値見張り番』", "1.0.0.02" & "." & "a")
  End Sub


  '------------------------------------------------------------------------------------------------------------------------------------------------[AboutDialog:プロパティ]
  Private Sub aVer_Prp()
    TitleLabel.Text = AppFileHelpers.o0App.qAppNme
    OsLabel.Text = AppStartup.q1WinOsx
    CopyrightLabel.Text = "Copyright(C) 2023-2024 TorviVik."
    ' The shared field q0Msg is built here and passed straight on to StyleForm as the status text
    ' for StatusLabel.
    AppFileHelpers.q0Msg = "　" & "詳細バージョン番号： " & AppFileHelpers.q_StrLft("1.0.0.02.a", 8, 0)
    InputHelper.StyleForm(Me, StatusLabel, z2FrmTtl, AppFileHelpers.q0Msg)
    SpreadHelper.aXss_Ini(VersionSpread, 2, True, True, True, False, False, False, False, True, True)
    InputHelper.ApplySpreadColors(VersionSpread, 1, 1)
    SpreadHelper.aXss_Fnt(VersionSpread, 1, -1, 0, 11, "MS UI Gothic")
  End Sub


  '----------------------------------------------------------------------------------------------------------------------------------------------[AboutDialog:初期設定①]
  Private Sub aVer_SetCon()
    CustomerNumberValue.Text = AppFileHelpers.o0App.qNbx
    With VersionSpread.ActiveSheet
      ' Only row 0 comes from program state, as FrameCount turned into text; rows 1 to 6 hold
      ' fixed text.
      .SetValue(0, 0, AppStartup.FrameCount.ToString)
      .SetValue(1, 0, "10%～100%")
      .SetValue(2, 0, "９色")
      .SetValue(3, 0, "５種類")
      .SetValue(4, 0, "４種類")
      .SetValue(5, 0, "８種類")
      .SetValue(6, 0, "±整数１２桁小数４桁")
    End With
  End Sub

End Class
