' Provides the helpers behind reading screen regions and clicking at stored points:
' Load*Regions/LoadConditionRules copy grid rows from three forms into the module arrays
' ReadRegions, ClickRegions and ConditionRules, indexed 1 to FrameCount. PerformClick reads
' ClickRegions and replays mouse buttons through SendInput with the INPUT/MOUSEINPUT layouts
' declared here, while aZzc_RedImg reads ReadRegions, captures that screen rectangle, enlarges it
' and optionally thresholds it to a 1-bit image saved as PNG. The string-to-code converters turn
' combo-box texts into the integer codes those routines switch on, so the loaders must run before
' the consumers. The rest are dialogs, web fetches, default row strings and lookup tables shared
' by the forms.
Option Strict Off
Option Explicit On

Module InputHelper

  '*******************************************************************
  'SendINput関係 呼び出し API参考文書
  'https://docs.microsoft.com/en-us/previous-versions/windows/desktop/legacy/ms646260(v=vs.85)
  'ー引数( inputs, ( pInputs) , cbSize ) 、 assembly: user32.dll (from winuser.h)
  'ー戻り 実施できたINPUT 構造体の数 ( SendInput 失敗時は 0)
  'ー説明 SendInput() 関数は、順番を変えずにキーボードやマウスのインプットイベントを
  '      システム・インプット・ストリーム内部にインサートします。
  'ーパラメータ
  'ーー第 1 引数 inputs : INPUT 構造体を生成ための単位数。
  'ーー第 2 引数 ( pInputs,) :  INPUTS のための INPUT 構造体の配列へのポインタ。
  'ーー第 3 引数 cbSize:  INPUT 構造体の配列の大きさをバイト単位で指定する。
  '*******************************************************************
  'INPUT 構造体 ( winuser.h )  
  'https://docs.microsoft.com/en-us/previous-versions/windows/desktop/legacy/ms646270(v=vs.85)

  '*******************************************************************
  'INPUT マウスタイプ 
  '*******************************************************************
  Public Const INPUT_MOUSE = 0

  '*******************************************************************
  'MOUSE_INPUT 構造体メンバー
  Public Const MOUSEEVENTF_MOVE As Integer = &H1 'マウスがどう移動したかに関する情報が .dxおよび.dyに含まれている

  Public Const MOUSEEVENTF_ABSOLUTE As Integer = &H8000 'dxメンバとdyメンバには 正規化された絶対座標が含まれる
  Public Const MOUSEEVENTF_XDOWN As Integer = &H100 'x ボタンは押されていました。MouseEventArgs.Button は MouseButtons.XButton1 または MouseButtons.XButton2 の値が設定されます。Windows 2000: この値はサポートしていません。
  Public Const MOUSEEVENTF_XUP As Integer = &H200 'x ボタンが解放されました。MouseEventArgs.Button は MouseButtons.XButton1 または MouseButtons.XButton2 の値が設定されます。Windows 2000: この値はサポートしていません。
  Public Const MOUSEEVENTF_WHEEL As Integer = &H80 'ホイールが移動されました (縦)。移動の量は、 mouseDataを介して渡されます。

  Public Const MOUSEEVENTF_LEFTUP As Integer = &H4 '押した状態から離された
  Public Const MOUSEEVENTF_LEFTDOWN As Integer = &H2 'マウス 左ボタンが押された

  Public Const MOUSEEVENTF_MIDDLEDOWN As Integer = &H20 'マウス 中ボタンが押された
  Public Const MOUSEEVENTF_MIDDLEUP As Integer = &H40  '押した状態から離された

  Public Const MOUSEEVENTF_RIGHTDOWN As Integer = &H8 'マウス 右ボタンが押された
  Public Const MOUSEEVENTF_RIGHTUP As Integer = &H10   '押した状態から離された

  Public [Function] As FncStr

  Public Structure FncStr
    Dim bAd1 As Boolean
  End Structure

  '*******************************************************************
  'INPUT 構造体
  '*******************************************************************
  'INPUT 構造体 ( winuser.h )  
  'https://docs.microsoft.com/en-us/previous-versions/windows/desktop/legacy/ms646270(v=vs.85)
  '*******************************************************************
  <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Size:=28)>
  Public Structure INPUT
    ' オフセット 0 Bytes 32 Bits dwType - インプットタイプを指定する
    Public type As Integer 'int

    ' オフセット Bytes Bits 目的
    '4	32	dx - x方向の相対的なマウスの移動。MOUSEEVENTF_ABSOLUTE が dwFlags に設定されていない場合、移動の量がピクセル単位で指定されます。設定すると、座標は[0,65535]の範囲で正規化されます。
    '8	32	dy - dxと同じですが、y方向に。
    '12	32	mouseData - その他のデータ。 dwFlagsの値に応じて、異なる目的が提供されている。
    '16	32	dwFlags - マウスイベントの種類を指定するフラグ。
    '20	32	time - ミリ秒単位の インプットイベントのタイムスタンプ。
    '（この時間がゼロだとシステムは、自動的にタイムスタンプをイベントに与えます。）
    '24	(bytes) ULONG_PTR dwExtraInfo - インプットに関連する追加情報を指定します。
    Public Mouse As MOUSEINPUT
  End Structure

  ''' <summary>
  ''' Fields follow the INPUT.type integer in order; with the 28-byte sequential layout on INPUT, dx
  ''' starts at offset 4 and dwExtraInfo at 24. Only dwFlags is given non-zero values by
  ''' PerformClick; dx, dy, mouseData and time stay 0, so events act at the current cursor position
  ''' with system timestamps.
  ''' </summary>
  Public Structure MOUSEINPUT
    '*******************************************************************
    'オフセット
    Public dx As Integer 'dwType が INPUT_MOUSE の場合、マウスの動き情報が含まれる
    Public dy As Integer
    Public mouseData As Integer
    Public dwFlags As Integer
    Public time As Integer
    Public dwExtraInfo As IntPtr

  End Structure
  '*******************************************************************
  ' END INPUT_MOUSE構造体
  '*******************************************************************

  Public TempReadRegion As AafStr
  Public ReadRegions() As AafStr

  ''' <summary>
  ''' One read region: screen rectangle after the window adjustments, the correction codes from
  ''' ReadUpbToCode/ReadUpkToCode, a special code, and whether the grid row is ticked.
  ''' </summary>
  Public Structure AafStr
    Dim Left As Integer, nTop As Integer, Width As Integer, Height As Integer '座標・長さ
    Dim UpbMode As Integer, UpkMode As Integer, SpecialCode As Integer '補正系
    Dim Exists As Boolean '該当行存在
  End Structure

  Public ClickRegions() As AamStr

  ''' <summary>
  ''' One click point: screen corner, click code from nZzc_AamClk (1 none, 2 single, 3 double, 4
  ''' triple, 5 right), and whether the cursor is put back afterwards.
  ''' </summary>
  Public Structure AamStr
    Dim Left As Integer, nTop As Integer, ClickCode As Integer '座標・判定長さ
    Dim bPosRtn As Boolean 'もとの位置に戻る
    Dim Exists As Boolean '該当行存在
  End Structure

  Public ConditionRules() As AaxStr

  ''' <summary>
  ''' One condition row: two threshold numbers, each with a comparison code from nZzc_AaxNum, a
  ''' combining code from nZzc_AaxCnd and a repeat code from nZzc_AaxCtn.
  ''' </summary>
  Public Structure AaxStr
    Dim jCnd1Num As Decimal, Condition1Code As Integer, ConditionMode As Integer '条件1
    Dim jCnd2Num As Decimal, Condition2Code As Integer, ContinueCode As Integer  '条件2
  End Structure

  '***************************************
  '読取枠配列取得
  '***************************************
  Public Sub LoadReadRegions()

    ' Sized FrameCount+1 but filled only at 1..FrameCount; index 0, the spare top slot and every
    ' unticked row keep zero values with Exists False, so callers must test Exists before using a
    ' region.
    ReDim ReadRegions(FrameCount + 1)

    Dim nR As Integer
    Dim oFrm As NumberWatch.AuxSpreadHolder : oFrm = FormLauncher.NumberFrameWindow
    For nR = 1 To FrameCount
      ReadRegions(nR).Exists = NumberWatch.SpreadHelper.bXss_GetChk(oFrm.XssAaf1, nR, z1AafRowExi)
      If ReadRegions(nR).Exists = True Then
        ReadRegions(nR).Left = NumberWatch.SpreadHelper.nXss_GetNum(oFrm.XssAaf1, nR, z1AafRowLft)
        ReadRegions(nR).nTop = NumberWatch.SpreadHelper.nXss_GetNum(oFrm.XssAaf1, nR, z1AafRowTop)
        ReadRegions(nR).Width = NumberWatch.SpreadHelper.nXss_GetNum(oFrm.XssAaf1, nR, z1AafRowWid)
        ReadRegions(nR).Height = NumberWatch.SpreadHelper.nXss_GetNum(oFrm.XssAaf1, nR, z1AafRowHei)
        ' Window0AdjustLeft/Width/Height are added to the grid values, while nTop is used as
        ' entered; e.g. Left 100 with an adjust of 8 gives 108.
        ReadRegions(nR).Left += Window0AdjustLeft
        ReadRegions(nR).Width += Window0AdjustWidth
        ReadRegions(nR).Height += Window0AdjustHeight
        ' Combo texts become codes here; any text not in the converter's list, including an empty
        ' cell, becomes 1, which aZzc_RedImgUpb treats as a factor of 2 and aZzc_RedImgUpk as no
        ' thresholding.
        ReadRegions(nR).UpbMode = ReadUpbToCode(NumberWatch.SpreadHelper.qXss_GetTxt(oFrm.XssAaf1, nR, z1AafRowUpb))
        ReadRegions(nR).UpkMode = ReadUpkToCode(NumberWatch.SpreadHelper.qXss_GetTxt(oFrm.XssAaf1, nR, z1AafRowUpk))
        ReadRegions(nR).SpecialCode = NumberWatch.SpreadHelper.nXss_GetNum(oFrm.XssAaf1, nR, z1AafRowSpe)
      End If
    Next
    oFrm = Nothing

  End Sub

  '***************************************
  'マウス枠配列取得
  '***************************************
  Public Sub LoadClickRegions()

    ' Same indexing as LoadReadRegions, but coordinates are taken exactly as entered, with no
    ' window adjustment, and unticked rows stay at code 0.
    ReDim ClickRegions(FrameCount + 1)

    Dim nR As Integer
    Dim oFrm As NumberWatch.ClickMouseForm : oFrm = FormLauncher.ClickMouseWindow
    For nR = 1 To FrameCount
      ClickRegions(nR).Exists = NumberWatch.SpreadHelper.bXss_GetChk(oFrm.MouseSpread, nR, z1AamRowExi)
      If ClickRegions(nR).Exists = True Then
        ClickRegions(nR).Left = NumberWatch.SpreadHelper.nXss_GetNum(oFrm.MouseSpread, nR, z1AamRowLft)
        ClickRegions(nR).nTop = NumberWatch.SpreadHelper.nXss_GetNum(oFrm.MouseSpread, nR, z1AamRowTop)
        ClickRegions(nR).ClickCode = nZzc_AamClk(NumberWatch.SpreadHelper.qXss_GetTxt(oFrm.MouseSpread, nR, z1AamRowClk))
        ClickRegions(nR).bPosRtn = NumberWatch.SpreadHelper.bXss_GetChk(oFrm.MouseSpread, nR, z1AamRowRtn)
      End If
    Next
    oFrm = Nothing

  End Sub

  '***************************************
  '条件配列取得
  '***************************************
  Public Sub LoadConditionRules()

    ' Unlike the other loaders there is no Exists column here: every row 1..FrameCount is read and
    ' converted, so empty rows get the default code 1 for each combo.
    ReDim ConditionRules(FrameCount + 1)

    Dim nR As Integer
    Dim oFrm As NumberWatch.NumericWatchForm : oFrm = FormLauncher.NumericWatchWindow
    For nR = 1 To FrameCount
      ConditionRules(nR).jCnd1Num = NumberWatch.SpreadHelper.jXss_GetNum(oFrm.ReadingSheet, nR, z1AaxRowCnd1Num)
      ConditionRules(nR).Condition1Code = nZzc_AaxNum(NumberWatch.SpreadHelper.qXss_GetTxt(oFrm.ReadingSheet, nR, z1AaxRowCnd1Cbo))
      ConditionRules(nR).ConditionMode = nZzc_AaxCnd(NumberWatch.SpreadHelper.qXss_GetTxt(oFrm.ReadingSheet, nR, z1AaxRowCndCbo))
      ConditionRules(nR).jCnd2Num = NumberWatch.SpreadHelper.jXss_GetNum(oFrm.ReadingSheet, nR, z1AaxRowCnd2Num)
      ConditionRules(nR).Condition2Code = nZzc_AaxNum(NumberWatch.SpreadHelper.qXss_GetTxt(oFrm.ReadingSheet, nR, z1AaxRowCnd2Cbo))
      ConditionRules(nR).ContinueCode = nZzc_AaxCtn(NumberWatch.SpreadHelper.qXss_GetTxt(oFrm.ReadingSheet, nR, z1AaxRowCtn))
    Next
    oFrm = Nothing

  End Sub

  '***************************************
  'マウスモーション
  '***************************************
  Public Sub PerformClick(nCol As Integer)

    ' nGetX/nGetY hold the pre-click cursor position in main-window client coordinates; they are
    ' only set and used when bPosRtn is True.
    Dim nGetX As Integer : Dim nGetY As Integer

    ' Each pair is a button-down followed by a button-up; passing the count 2 with the first
    ' element sends both in order, giving one complete click.
    Dim oIptLft(1) As INPUT
    With oIptLft(0)
      .type = INPUT_MOUSE
      With .Mouse
        .dwFlags = MOUSEEVENTF_LEFTDOWN
        .dx = 0
        .dy = 0
        .mouseData = 0
        .dwExtraInfo = 0
        .time = 0
      End With
    End With

    With oIptLft(1)
      .type = INPUT_MOUSE
      With .Mouse
        .dwFlags = MOUSEEVENTF_LEFTUP
        .dx = 0
        .dy = 0
        .mouseData = 0
        .dwExtraInfo = 0
        .time = 0
      End With
    End With

    Dim oIptRit(1) As INPUT
    With oIptRit(0)
      .type = INPUT_MOUSE
      With .Mouse
        .dwFlags = MOUSEEVENTF_RIGHTDOWN
        .dx = 0
        .dy = 0
        .mouseData = 0
        .dwExtraInfo = 0
        .time = 0
      End With
    End With

    With oIptRit(1)
      .type = INPUT_MOUSE
      With .Mouse
        .dwFlags = MOUSEEVENTF_RIGHTUP
        .dx = 0
        .dy = 0
        .mouseData = 0
        .dwExtraInfo = 0
        .time = 0
      End With
    End With


    ' The gap between the clicks of a double or triple click, from the settings combo code via
    ' MouseWaitSeconds; e.g. code 23 waits 0.5 s.
    Dim sWait As Single = InputHelper.MouseWaitSeconds(SettingsFile.o1Set.nCboDblWait)

    ' ClickRegions must already be loaded by LoadClickRegions and nCol must lie within it.
    Dim oAam As NumberWatch.InputHelper.AamStr : oAam = ClickRegions(nCol)
    If oAam.bPosRtn = True Then
      ' Stored relative to the main window so the later restore through PointToScreen lands at the
      ' same spot on that window even if it has moved.
      Dim oTpo As Point = FormLauncher.MainWindow.PointToClient(System.Windows.Forms.Cursor.Position)
      nGetX = oTpo.X : nGetY = oTpo.Y
    End If

    ' The cursor goes one pixel up and left of the stored corner before any button is sent; code 1
    ' or any unlisted code only moves the cursor.
    System.Windows.Forms.Cursor.Position = New Point(oAam.Left - 1, oAam.nTop - 1)

    If oAam.ClickCode = 2 Then
      NumberWatch.InputHelper.SendInput(2, oIptLft(0), System.Runtime.InteropServices.Marshal.SizeOf(oIptLft(0)))
    End If

    If oAam.ClickCode = 3 Then
      NumberWatch.InputHelper.SendInput(2, oIptLft(0), System.Runtime.InteropServices.Marshal.SizeOf(oIptLft(0)))
      Call AppFileHelpers.a_Sleep(sWait)
      NumberWatch.InputHelper.SendInput(2, oIptLft(0), System.Runtime.InteropServices.Marshal.SizeOf(oIptLft(0)))
    End If

    If oAam.ClickCode = 4 Then
      NumberWatch.InputHelper.SendInput(2, oIptLft(0), System.Runtime.InteropServices.Marshal.SizeOf(oIptLft(0)))
      Call AppFileHelpers.a_Sleep(sWait)
      NumberWatch.InputHelper.SendInput(2, oIptLft(0), System.Runtime.InteropServices.Marshal.SizeOf(oIptLft(0)))
      Call AppFileHelpers.a_Sleep(sWait)
      NumberWatch.InputHelper.SendInput(2, oIptLft(0), System.Runtime.InteropServices.Marshal.SizeOf(oIptLft(0)))
    End If

    If oAam.ClickCode = 5 Then '右クリック
      NumberWatch.InputHelper.SendInput(2, oIptRit(0), System.Runtime.InteropServices.Marshal.SizeOf(oIptRit(0)))
    End If

    ' Converted back to screen coordinates; a window moved during the click shifts the restored
    ' position with it.
    If oAam.bPosRtn = True Then
      System.Windows.Forms.Cursor.Position = FormLauncher.MainWindow.PointToScreen(New Point(nGetX, nGetY))
    End If

    Exit Sub
  End Sub

  '****************************************************************************
  '*****************************************
  'フォルダーオープン
  '*****************************************
  Public Sub OpenInstallFolder(ByVal oFrm As System.Windows.Forms.Form, ByVal nKnd As Integer)

    ' nKnd 2 selects the data folder; every other value selects the application folder, both for
    ' the dialog wording and for the path opened.
    Dim qFolPth As String = "" : Dim qWrk As String = ""

    Select Case nKnd
      Case 2
        qWrk = "データ"
      Case Else
        qWrk = "ソフト"
    End Select

    q0Msg = _
              "Windows ファイル管理できるよう、（" & _
              "『数値見張り番』を終了して）" & _
              "『数値見張り番』" & qWrk & "フォルダーを開きます。" & _
              ControlChars.CrLf & _
              ControlChars.CrLf & _
              "実行してよろしいですか？"

    q0Ttl = "■ " & "『数値見張り番』" & qWrk & "フォルダーを開く" & " ■"

    ' Nothing happens unless the dialog returns 1; otherwise the form is left open.
    If My.Forms.MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True) = 1 Then

      'ファイル、フォルダー名取得
      Select Case nKnd
        Case 2
          qFolPth = o0App.qFolDatE
        Case Else
          qFolPth = q_AppPth(False)
      End Select

      ' Explorer is Windows' own; elsewhere xdg-open hands the folder to the desktop's file manager.
      ' A start that fails (no xdg-open) is reported and the form stays open.
      Try
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
          Call System.Diagnostics.Process.Start("EXPLORER.EXE", "/e, " & qFolPth)
        Else
          Call System.Diagnostics.Process.Start("xdg-open", qFolPth)
        End If
      Catch ex As Exception
        q0Msg = "フォルダーを開けませんでした。" & ControlChars.CrLf & ControlChars.CrLf & "エラー内容： " & ex.Message
        n0Dmy = My.Forms.MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)
        Exit Sub
      End Try

      ' Reached only when the folder was started without an exception.
      oFrm.Close()

    End If

    Exit Sub
  End Sub

  '*****************************************
  'フォームスタイル
  '*****************************************
  Public Sub StyleForm(ByRef oFrm As System.Windows.Forms.Form, _
                             ByRef oStaLbl As System.Windows.Forms.ToolStripStatusLabel, _
                                       ByVal qFrmTtl As String, _
                                       ByVal qStaMsg As String)

    ' The title always gets the same fixed prefix and quotation marks around qFrmTtl, and the
    ' background comes from the shared BackgroundColor.
    oStaLbl.Text = qStaMsg
    With oFrm
      .Text = "『数値見張り番』" & "－" & "「" & qFrmTtl & "」"
      .BackColor = BackgroundColor
    End With

  End Sub

  '*****************************************
  'ヘルプ起動
  '*****************************************
  Public Sub ShowHelpFor(ByRef oFrm As System.Windows.Forms.Form, qKnd As String)

    ' Only the seven listed keys open a help topic; any other key returns without showing help.
    Dim qStr As String = ""

    Select Case qKnd
      Case "aaf1" : qStr = "smb1aaf.html"
      Case "aam1" : qStr = "smb1aam.html"
      Case "aax1" : qStr = "smb1aax.html"
      Case "fre1" : qStr = "smb1fre.html"
      Case "fst1" : qStr = "smb1fs1.html"
      Case "fst2" : qStr = "smb1fs2.html"
      Case "set1" : qStr = "smb1set.html"
      Case Else : Exit Sub
    End Select

    Call System.Windows.Forms.Help.ShowHelp(oFrm, HelpFileName, _
    System.Windows.Forms.HelpNavigator.Topic, qStr)

  End Sub

  '*******************************************************************
  'メンテナンス通知
  '*******************************************************************
  Public Sub CheckMaintenance(oLbl As Label, ByRef oTmr As System.Windows.Forms.Timer)
    ' Nothing is checked while offline; a failed fetch and an empty reply both leave qMnt empty
    ' and just hide the label.
    Dim qMnt As String = ""

    Dim qUrl As String : Dim bRet As Boolean : Dim qGet As String = ""
    If o0App.bOfflin = False Then

      qUrl = "https://www.zenvovio.co.jp/smb1/smb1mnt.dat"

      bRet = b_WebHttpGet(1, qUrl, qGet, 0, "")

      If bRet = True Then qMnt = qGet
      If qMnt = "" Then
        oLbl.Visible = False
      Else
        ' The timer is disabled while the modal notice is up (it closes itself after 600 by the
        ' n_MsgBox argument) and enabled again afterwards, so its ticks do not run during the
        ' dialog.
        oTmr.Enabled = False
        oLbl.Visible = True
        q0Msg = "弊社サーバーが、現在メンテナンス中です。" & _
          ControlChars.CrLf & "ご迷惑をおかけいたしまして、誠に申し訳ございません。" & _
          ControlChars.CrLf & _
          ControlChars.CrLf & "事前告知がある場合は 定期メンテナンスで、ない場合は" & _
          " サーバー障害等の緊急メンテナンスとなります。" & _
          ControlChars.CrLf & _
          ControlChars.CrLf & "現在処理中のオペレーションは" & _
          " 速やかにそれを終了し、メンテナンス終了まで しばらくお待ちいただけますようお願い申しあげます。" & _
          ControlChars.CrLf & _
          ControlChars.CrLf & "誠に申し訳ございませんが、ご理解の程お願い申しあげます。" & _
          ControlChars.CrLf & _
          ControlChars.CrLf & "※メンテナンス終了後は、起動後 ウインドウ下部の『数値見張り番』" & _
          "最新情報でその説明を記させていただきます。"
        q0Ttl = "■ " & "弊社サーバーメンテ中" & " ■"
        n0Dmy = My.Forms.MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 600, True)
        oTmr.Enabled = True
      End If
    End If

  End Sub

  '****************************************************************************
  '*******************************************
  'イメージ取得
  '*******************************************
  Public Sub aZzc_RedImg(ByVal nFra As Integer, _
                optional ByRef oPic As PictureBox = Nothing)

    ' nW/nH is the bitmap size and nGW/nGH the size the first image is stretched to; both come
    ' from aZzc_RedImgUpb using the region's correction mode.
    Dim nW As Integer, nH As Integer
    Dim nGW As Integer, nGH As Integer, sBrt As Single

    Dim nRow As Integer : Dim nCol As Integer : Dim oAaf As AafStr

    ' ReadRegions must be loaded and nFra must be a row inside it; an unticked row gives a zero
    ' rectangle.
    oAaf = ReadRegions(nFra)

    Call aZzc_RedImgUpb(oAaf.UpbMode, oAaf.SpecialCode, _
                        oAaf.Width, oAaf.Height, _
                        nW, nH, nGW, nGH) 'ビットマップ幅,高さ（＝画像サイズ）

    Dim oBmp As New Bitmap(nW, nH) 'ビットマップオブジェクト取得

    Dim oGrf As Graphics = Graphics.FromImage(oBmp) 'グラフィックオブジェクト取得
    'データ帯域取得（＝画像の取得元）
    'ビットマップへ取得元のデータ帯域から転送したグラフィックに転送して取得

    Call aZzc_ScrCpy(oGrf, New Rectangle(oAaf.Left, oAaf.nTop, _
                         oAaf.Width, oAaf.Height))
    ' The capture fills only the top-left Width×Height of a bitmap s times larger; stretching a
    ' copy of the whole bitmap by s again makes that corner fill the bitmap exactly. E.g. width 50
    ' with factor 2: bitmap 100 wide, capture at 0–49, copy drawn 200 wide, so the capture covers
    ' 0–99 and the rest is clipped.
    oGrf.DrawImage(CType(oBmp.Clone(), Bitmap), 0, 0, nGW, nGH) 'ビットマップのイメージ元を取得均等に切り出したイメージイメージでビットマップへ転送
    oGrf.Dispose()

    '****************************************************
    '濃度調整（画像補正）
    '****************************************************

    Call aZzc_RedImgUpk(oAaf.UpkMode, oAaf.SpecialCode, sBrt)

    ' A threshold of 0 means no binarizing; the enlarged colour bitmap is kept as is.
    If sBrt <> 0 Then

      ' A 1-bit indexed bitmap starts with every byte 0, so only bits for bright pixels need
      ' setting; with the default two-entry palette a set bit shows as white and a clear bit as
      ' black.
      Dim oBmp2 As New Bitmap(oBmp.Width, oBmp.Height, Imaging.PixelFormat.Format1bppIndexed)

      With oBmp2

        'ビットマップデータをロックする
        Dim oBmd As Imaging.BitmapData = .LockBits( _
                                new Rectangle(0, 0, .Width, .Height), _
                                Imaging.ImageLockMode.WriteOnly, .PixelFormat)

        'ビットマップデータを配列に取得する
        Dim bytes(oBmd.Stride * oBmd.Height - 1) As Byte
        '重要：stridは「走行距離」。一行あたりのBYTE数(必ず幅より大きい)

        For nRow = 0 To oBmd.Height - 1
          ' Pixels are read from the colour bitmap with GetPixel and written into the byte buffer,
          ' which is copied into oBmp2 in one block after the loops.
          For nCol = 0 To oBmd.Width - 1
            '現在の座標にある色を得る
            '白黒の明度(Brightness)を調べ閾値と比較し、1bitピクセルフォーマットに
            '変換
            If sBrt <= oBmp.GetPixel(nCol, nRow).GetBrightness Then
              'oBmd.Strideは一行あたりのBYTE数
              Dim i As Integer = (nCol >> 3) + (oBmd.Stride * nRow)
              ' Eight pixels share a byte, leftmost in the top bit; e.g. column 10 of row r sets
              ' mask 128>>2 = 32 in byte 1 + Stride·r.
              bytes(i) = bytes(i) Or (CByte(128) >> (nCol And 7))
            End If
          Next
        Next ''

        'Bitmapのオリジナルデータを変更する
        System.Runtime.InteropServices.Marshal.Copy(bytes, 0, _
                                          oBmd.Scan0, bytes.Length)

        'ビットマップデータのロックを解除する
        .UnlockBits(oBmd)

        ' The colour bitmap is released and oBmp now points to the 1-bit one, so the code below
        ' shows and saves whichever image is current.
        oBmp.Dispose()
        oBmp = oBmp2

      End With

    End If

    If oPic Is Nothing = False Then
      ' The old image is disposed before replacing it; the PictureBox then holds the same Bitmap
      ' object that is saved below.
      If oPic.Image IsNot Nothing Then oPic.Image.Dispose()
      oPic.Image = oBmp
    End If

    Dim nErrCnt As Integer = 0
    Do
      Try
        ' On failure the shared Window0FileName is replaced by a new name from date, time and the
        ' attempt count and saving is tried again; after 11 failures the loop stops without
        ' reporting, and the new name stays in Window0FileName for later calls.
        oBmp.Save(Window0FileName, Imaging.ImageFormat.Png)
        Exit Do
      Catch e As Exception
        nErrCnt += 1
        If nErrCnt > 10 Then
          Exit Do
        End If
        Window0FileName = "C:/TempWO/" & n_Dte("now").ToString & n_Tme("now").ToString & nErrCnt.ToString & ".png"
      End Try
    Loop

    Exit Sub
  End Sub
  '画面の矩形を描画先の(0,0)へ取り込む（画面外の部分は取り込まない：Monoでは画面外を含むとエラー）
  Public Sub aZzc_ScrCpy(ByVal oGrf As Graphics, ByVal oRct As Rectangle)
    ' Only the part of oRct inside the virtual screen is copied, and it is placed at its offset
    ' within oRct; e.g. oRct.Left −20 with the screen starting at 0 copies from x 0 into x 20 of
    ' the target, leaving the first 20 columns untouched.
    Dim oScr As Rectangle = Rectangle.Intersect(oRct, SystemInformation.VirtualScreen)
    If oScr.Width > 0 And oScr.Height > 0 Then
      oGrf.CopyFromScreen(oScr.Location, New Point(oScr.Left - oRct.Left, oScr.Top - oRct.Top), oScr.Size)
    End If
  End Sub
  ''' <summary>
  ''' Both outputs scale by the same factor: bitmap = image × s and stretched size = bitmap × s, so
  ''' mode 3 (s=4) turns 30×10 into a 120×40 bitmap and a 480×160 draw size. The Single products are
  ''' stored into Integer outputs.
  ''' </summary>
  Public Sub aZzc_RedImgUpb( _
                              ByVal nCboUpb As Integer, _
                              ByVal nSpeCod As Integer, _
                              ByVal nImgWid As Integer, _
                              ByVal nImgHei As Integer, _
                              ByRef nRetBmpWid As Integer, _
                              ByRef nRetBmpHei As Integer, _
                              ByRef nRetGrpWid As Integer, _
                              ByRef nRetGrpHei As Integer _
                              )

    Dim sXps As Single : Dim sYps As Single

    Select Case nCboUpb
      Case 2 '補正A:小
        sXps = 3 : sYps = 3
      Case 3 '補正B:中
        sXps = 4 : sYps = 4
      Case 4 '補正C:大
        sXps = 6 : sYps = 6
      Case 5 '特殊：特殊
        ' Every special code currently takes the Case Else factor of 2, the same as no correction.
        Select Case nSpeCod
          Case Else : sXps = 2 : sYps = 2
        End Select
      '補正なし（初期値）他
      Case Else : sXps = 2 : sYps = 2
    End Select

    nRetBmpWid = nImgWid * sXps : nRetBmpHei = nImgHei * sYps

    nRetGrpWid = nRetBmpWid * sXps : nRetGrpHei = nRetBmpHei * sYps

    Exit Sub
  End Sub

  ''' <summary>
  ''' Codes 2–8 give thresholds 0.2–0.8 in steps of 0.1, compared with Color.GetBrightness (0 to 1)
  ''' in aZzc_RedImg; pixels at or above it become set bits. Code 1, unknown codes and every special
  ''' code give 0, which turns thresholding off.
  ''' </summary>
  Public Sub aZzc_RedImgUpk(ByVal nCboUpk As Integer, _
                            ByVal nSpeCod As Integer, _
                            ByRef sRetBrt As Single)

    Select Case nCboUpk
      Case 2 : sRetBrt = 0.2
      Case 3 : sRetBrt = 0.3
      Case 4 : sRetBrt = 0.4
      Case 5 : sRetBrt = 0.5
      Case 6 : sRetBrt = 0.6
      Case 7 : sRetBrt = 0.7
      Case 8 : sRetBrt = 0.8
      Case 9 '特殊：特殊
        Select Case nSpeCod
          Case Else : sRetBrt = 0
        End Select
      Case Else : sRetBrt = 0
    End Select

    Exit Sub
  End Sub

  'システムテスト用ファイルインストール
  Public Sub ImportSystemTestFiles()
    Dim qFilDat As String
    q0Msg = "システムテスト用ファイルをインポートしますか？" & _
      ControlChars.CrLf & _
      ControlChars.CrLf & "※（お客様のご依頼に応えて 弊社が提示した）複数のシステムテスト用ファイルがないと、実行できません。"


    Dim qFolRef As String = "c:\"
    Dim qFilFrm As String

    Dim qFilFrm2 As String
    Dim i As Integer

    q0Ttl = "■ システムテスト ■"

    If My.Forms.MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True) = 1 Then
      q0Msg = "システムテスト用のファイルが存在するフォルダーを指定してください。"

      ' An empty result from the folder dialog skips the import but still falls through to the
      ' existence check below.
      qFolRef = q_FolRef(q0Msg, qFolRef, False)

      If qFolRef <> "" Then

        qFolRef = q_AddYen(qFolRef)

        ' Each of the three files is copied into the application folder only when the lookup
        ' succeeds and finds it in the chosen folder; a missing source is skipped without a
        ' message.
        For i = 1 To 3

          Select Case i
            Case 1 : qFilDat = TextDataFileName
            Case 2 : qFilDat = z1FilStxPng
            Case 3 : qFilDat = z1FilStzPng
          End Select

          qFilFrm = qFolRef & qFilDat
          qFilFrm2 = q_AppPth(True) & qFilDat

          Dim bExi As Boolean

          If b_Dir1(qFilFrm, bExi, 0, "") = True Then
            If bExi = True Then
              b0Dmy = CopyFile(True, qFilFrm, qFilFrm2, 0, "")
            End If
          End If
        Next

      End If

    End If

    ' Runs whether or not the import was made: the test starts only if none of the three files is
    ' reported absent from the application folder, so earlier copies can be reused. A lookup that
    ' itself fails does not stop the run.
    For i = 1 To 3

      Select Case i
        Case 1 : qFilDat = TextDataFileName
        Case 2 : qFilDat = z1FilStxPng
        Case 3 : qFilDat = z1FilStzPng
      End Select

      qFilFrm2 = q_AppPth(True) & qFilDat

      Dim bExi As Boolean

      If b_Dir1(qFilFrm2, bExi, 0, "") = True Then
        If bExi = False Then
          Exit Sub
        End If
      End If

    Next

    Call RunCommand("stx1", 1, False) '既存の複数メッセージ起動処理に乗っける

    Exit Sub

  End Sub


  '*****************************************
  'データ保存
  '*****************************************
  Public Sub SaveClipboardData(ByVal nKnd As Integer)

    ' nKnd 1, 2 and 3 save one grid each; 5 saves all three; any other value saves nothing. Each
    ' row is taken from column 1 up to that grid's last column constant as one clipboard-style
    ' string, then written by SaveSettings under its key.
    If nKnd = 1 OrElse nKnd = 5 Then
      Dim oFrm As NumberWatch.AuxSpreadHolder : oFrm = FormLauncher.NumberFrameWindow
      For nR = 1 To FrameCount
        ReadClipboards(nR) = NumberWatch.SpreadHelper.qXss_GetClp(oFrm.XssAaf1, nR, 1, nR, z1AafRowExi, False)
      Next
      oFrm = Nothing
      b0Dmy = NumberWatch.SettingsFile.SaveSettings("aaf")
    End If

    If nKnd = 2 OrElse nKnd = 5 Then
      Dim oFrm As NumberWatch.ClickMouseForm : oFrm = FormLauncher.ClickMouseWindow
      For nR = 1 To FrameCount
        ClickClipboards(nR) = NumberWatch.SpreadHelper.qXss_GetClp(oFrm.MouseSpread, nR, 1, nR, z1AamRowExi, False)
      Next
      oFrm = Nothing
      b0Dmy = NumberWatch.SettingsFile.SaveSettings("aam")
    End If


    If nKnd = 3 OrElse nKnd = 5 Then
      Dim oFrm As NumberWatch.NumericWatchForm : oFrm = FormLauncher.NumericWatchWindow
      For nR = 1 To FrameCount
        ConditionClipboards(nR) = NumberWatch.SpreadHelper.qXss_GetClp(oFrm.ReadingSheet, nR, 1, nR, z1AaxRowCtn, False)
      Next
      oFrm = Nothing
      b0Dmy = NumberWatch.SettingsFile.SaveSettings("aax")
    End If

    Exit Sub

  End Sub

  '*****************************************
  'ソフト強制更新
  '*****************************************
  Public Sub ForceUpdate(ByVal oFrm As System.Windows.Forms.Form)

    q0Msg = "『数値見張り番』 を強制更新します。" & _
              ControlChars.CrLf & _
              ControlChars.CrLf & "よろしいですか？"


    q0Ttl = "■ " & "ソフト強制更新" & " ■"

    ' Only on confirmation 1 is the update attempted; the installed version is passed as the
    ' lowest possible value so the download is not skipped as already current.
    If My.Forms.MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True) = 1 Then
      Dim qUrl As String = "https://www.zenvovio.co.jp/upx/smb1/"
      Dim qUpxFil As String = UpxFileName
      Dim qAppVer As String = "0.0.0.00" '現在の版（強制更新のため最小）
      Dim qAftFil As String = "smb1.exe" '更新でインストールされるファイル名
      Dim qSftDph As String = "『数値見張り番』"  '更新されるソフト正式名
      Dim qSftAka As String = "" 'ソフト愛称
      Dim bZip As Boolean = False

      If b_Upx3(qUrl, qUpxFil, qAppVer, qAftFil, qSftDph, qSftAka, bZip) = True Then

        ' Set before closing so the main loop sees the "end" order; neither happens when b_Upx3
        ' returns False.
        FlowState = "end" 'ループ終了オーダー
        oFrm.Close() 'フォームクローズ

      End If

    End If

  End Sub

  'データグリッド
  Public Sub ApplySpreadColors(ByRef oXss As FarPoint.Win.Spread.FpSpread, _
    Optional ByVal nHedColS As Integer = 1, Optional ByVal nHedRowS As Integer = 1)

    'クリア色配列作成
    ReDim o0XssClrA(12)

    ' Only indices 1–6, 10 and 11 are filled; 0, 7–9 and 12 keep the default empty Color. Odd/even
    ' entries 1–6 alternate the same two colours.
    o0XssClrA(1) = Color.MistyRose
    o0XssClrA(2) = Color.FromArgb(112, 48, 48)
    o0XssClrA(3) = o0XssClrA(2)
    o0XssClrA(4) = o0XssClrA(1)
    o0XssClrA(5) = o0XssClrA(2)
    o0XssClrA(6) = o0XssClrA(1)
    o0XssClrA(10) = BackgroundColor
    o0XssClrA(11) = Color.FromArgb(&H40, 0, 0)

    Call aXss_ClrXss(oXss, o0XssClrA, nHedColS, nHedRowS)

  End Sub

  'インフォメーション取得
  Public Function bZzc_GetInf(ByRef qRetInf As String) As Boolean
    ' qRetInf is only written when the fetch succeeds; on failure it keeps the caller's value and
    ' the result is False.
    bZzc_GetInf = False
    Dim qInf As String = ""

    Dim qUrl As String : Dim bRet As Boolean : Dim qGet As String = ""

    qUrl = "https://www.zenvovio.co.jp/smb1/smb1inf.dat"
    bRet = b_WebHttpGet(1, qUrl, qGet, 0, "")
    If bRet = True Then
      qInf = qGet
      qRetInf = qInf
      bZzc_GetInf = True
    End If

    Exit Function

  End Function

  'New!等取得
  Public Function bZzc_GetNew(ByRef qRetNew As String) As Boolean
    ' On success the reply is cut to 10 characters when longer, and shorter replies pass through
    ' unchanged; on failure qRetNew is untouched and False is returned.
    bZzc_GetNew = False
    Dim qNew As String = ""

    Dim qUrl As String : Dim bRet As Boolean : Dim qGet As String = ""

    qUrl = "https://www.zenvovio.co.jp/smb1/smb1new.dat" '日付10キャラ
    bRet = b_WebHttpGet(1, qUrl, qGet, 0, "")

    If bRet = True Then
      If qGet.Length > 10 Then
        qGet = q_StrLft(qGet, 10, 0)
      End If
      qNew = qGet
      qRetNew = qNew
      bZzc_GetNew = True
    End If

    Exit Function

  End Function

  'サイト表示 qUrl：URL
  Public Function OpenWebsite(ByVal bMsg As Boolean, _
                            ByVal qUrl As String, _
                            Optional ByVal bMsgFre As Boolean = False _
                            ) As Boolean

    ' False is returned only when a confirmation dialog is declined; bMsgFre takes priority,
    ' showing the longer notice and ignoring bMsg.
    OpenWebsite = False

    If bMsgFre = True Then

      q0Msg = "使用制限なしの有料版ですが、有料版ご購入前にご確認いただきたいことが" & _
              "ございます。" & _
              ControlChars.CrLf & "それは、無料版稼働枠に記してある内容です。" & _
              ControlChars.CrLf & _
              ControlChars.CrLf & _
              "Windows 標準のOCR機能と、『数値見張り番』の補正機能で 許容できる読取精" & _
              "度であれば良いのですが、そうでない場合は" & _
              "有料版を控えたほうが良いかもしれません。" & _
              ControlChars.CrLf & _
              ControlChars.CrLf & _
              "また 静止画数値は読み取れても 動く数値は読取タイミングで読取ミスが多く" & _
              "なります。" & _
              ControlChars.CrLf & "そのあたりを総合的にご判断いただき、有料版ご検討の程お願い申し" & _
              "あげます。" & _
              ControlChars.CrLf & _
              ControlChars.CrLf & _
              ControlChars.CrLf & "サイト表示で、既定のブラウザーを起動します。" & _
              ControlChars.CrLf & _
              ControlChars.CrLf & "起動してよろしいですか？"

      q0Ttl = "■ " & "サイト表示" & " ■"

      If My.Forms.MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 180, True) = 1 Then
      Else
        Exit Function
      End If

    Else

      If bMsg = True Then

        q0Msg = "サイト表示で、既定のブラウザーを起動します。" & _
          ControlChars.CrLf & _
          ControlChars.CrLf & "起動してよろしいですか？"

        q0Ttl = "■ " & "サイト表示" & " ■"

        If My.Forms.MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True) = 1 Then
        Else
          Exit Function
        End If


      End If

    End If

    Try
      ' Opens the address with the system's default handler; a failure is shown with the Err
      ' number and description but the result is still True.
      System.Diagnostics.Process.Start(qUrl)
    Catch ex As Exception
      Dim oErr As ErrObject = Err()
      q0Msg = "ブラウザー起動中にエラーがありました。" & _
               ControlChars.CrLf & _
               ControlChars.CrLf & "エラー内容(" & oErr.Number.ToString & ")： " & _
               oErr.Description & ControlChars.CrLf & _
               ControlChars.CrLf & "インターネット接続環境等をご確認ください。"
      q0Ttl = "■ " & "ブラウザー起動エラー" & " ■"
      n0Dmy = My.Forms.MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)
    End Try

    OpenWebsite = True

  End Function

  '*****************************************
  ' 透過（不透明度）
  '*****************************************
  Public Function ReadRegionOpacity(ByVal nCboOpa As Object) As Double

    ' Codes 1–10 map to 0.1–1.0 in steps of 0.1; anything else, including Nothing, gives 0.5. The
    ' Object parameter is compared late-bound.
    Select Case nCboOpa
      Case 1 : Return 0.1
      Case 2 : Return 0.2
      Case 3 : Return 0.3
      Case 4 : Return 0.4
      Case 5 : Return 0.5
      Case 6 : Return 0.6
      Case 7 : Return 0.7
      Case 8 : Return 0.8
      Case 9 : Return 0.9
      Case 10 : Return 1
      Case Else : Return 0.5
    End Select

  End Function

  ''' <summary>
  ''' Same mapping as ReadRegionOpacity: 1–10 to 0.1–1.0, other values 0.5.
  ''' </summary>
  Public Function ClickRegionOpacity(ByVal nCboOpa As Object) As Double

    Select Case nCboOpa
      Case 1 : Return 0.1
      Case 2 : Return 0.2
      Case 3 : Return 0.3
      Case 4 : Return 0.4
      Case 5 : Return 0.5
      Case 6 : Return 0.6
      Case 7 : Return 0.7
      Case 8 : Return 0.8
      Case 9 : Return 0.9
      Case 10 : Return 1
      Case Else : Return 0.5
    End Select

  End Function

  '***************************************
  'コンボ補正種
  Public Function ReadUpbToCode(ByVal qDat As String) As Integer
    ' The returned codes are the ones aZzc_RedImgUpb switches on; e.g. "補正B" gives 3, an
    ' enlargement factor of 4.
    Select Case qDat
      Case "補正A" : Return 2
      Case "補正B" : Return 3
      Case "補正C" : Return 4
      Case "＜特殊＞" : Return 5
      Case Else : Return 1
    End Select
  End Function

  'コンボ補正濃
  Public Function ReadUpkToCode(ByVal qDat As String) As Integer
    ' The returned codes feed aZzc_RedImgUpk; e.g. "平均対応" gives 5, a threshold of 0.5, and any
    ' unlisted text gives 1, no thresholding.
    Select Case qDat
      Case "大濃色対応" : Return 2
      Case "中濃色対応" : Return 3
      Case "小濃色対応" : Return 4
      Case "平均対応" : Return 5
      Case "小淡色対応" : Return 6
      Case "中淡色対応" : Return 7
      Case "大淡色対応" : Return 8
      Case "＜特殊＞" : Return 9
      Case Else : Return 1
    End Select
  End Function

  Public Function ReadRegionBackColor(ByVal nCboBak As Integer) As System.Drawing.Color
    ' Code 1 and unknown codes give yellow.
    Select Case nCboBak
      Case 2 : Return Color.Cyan
      Case 3 : Return Color.Lime
      Case 4 : Return Color.OrangeRed
      Case 5 : Return Color.DodgerBlue
      Case 6 : Return Color.Orchid
      Case 7 : Return Color.Orange
      Case 8 : Return Color.Silver
      Case 9 : Return Color.White
      Case Else : Return Color.Yellow
    End Select
  End Function

  ''' <summary>
  ''' Same code-to-colour table as ReadRegionBackColor, with yellow for code 1 and unknown codes.
  ''' </summary>
  Public Function ClickRegionBackColor(ByVal nCboBak As Integer) As System.Drawing.Color
    Select Case nCboBak
      Case 2 : Return Color.Cyan
      Case 3 : Return Color.Lime
      Case 4 : Return Color.OrangeRed
      Case 5 : Return Color.DodgerBlue
      Case 6 : Return Color.Orchid
      Case 7 : Return Color.Orange
      Case 8 : Return Color.Silver
      Case 9 : Return Color.White
      Case Else : Return Color.Yellow
    End Select
  End Function

  'ソフト名
  Public Function qZzc_AppNme(ByVal bPrdPay As Boolean, ByVal nIstS As Integer) As String

    ' The paid form embeds the install count, e.g. 3 gives "…・3インストール 』"; the free form ignores
    ' nIstS.
    Dim qPrdName As String = "" '製品名

    qPrdName = "『数値見張り番"
    Select Case bPrdPay
      Case True
        qPrdName &= "・" & nIstS.ToString & "インストール 』"
      Case Else
        qPrdName &= "・無料版 』"
    End Select

    Return qPrdName

  End Function

  'フレームクリップ
  Public Function DefaultReadClipboard() As String

    ' Twelve CrLf-separated fields: three empty, then 1, 1, the first width and height, "通常"
    ' twice, 0, an empty field and "False". "通常" is not listed in ReadUpbToCode or ReadUpkToCode,
    ' so both correction modes default to 1.
    Dim qFra As String : Dim qDel As String

    qDel = ControlChars.CrLf

    qFra = qDel & qDel & qDel _
             & 1.ToString & qDel _
             & 1.ToString & qDel _
             & Window0FirstWidth.ToString & qDel _
             & Window0FirstHeight.ToString & qDel _
             & "通常" & qDel _
             & "通常" & qDel _
             & 0.ToString & qDel _
             & qDel _
             & "False"

    Return qFra

  End Function

  'マウス
  Public Function DefaultClickClipboard() As String

    Dim qCli As String : Dim qDel As String

    qDel = ControlChars.CrLf

    ' Nine CrLf-separated fields. "クリック" maps to code 2, a single left click.
    qCli = qDel & qDel & qDel _
             & 1.ToString & qDel _
             & 1.ToString & qDel _
             & "クリック" & qDel _
             & "True" & qDel _
             & qDel _
             & "False"

    Return qCli

  End Function

  'リピート
  Public Function DefaultConditionClipboard() As String

    Dim qRep As String : Dim qDel As String

    qDel = ControlChars.CrLf

    ' Ten CrLf-separated fields. "－", "AND判定" and "しない" all map to code 1 in their converters.
    qRep = 0.ToString & qDel _
             & "－" & qDel _
             & "AND判定" & qDel _
             & 0.ToString & qDel _
             & "－" & qDel _
             & "しない" & qDel _
             & qDel _
             & 0.ToString & qDel _
             & 0.ToString & qDel _
             & "実行前"

    Return qRep

  End Function

  '*****************************************
  ' マウス
  '*****************************************
  Public Function MouseWaitSeconds(ByVal nCboWait As Integer) As Single

    ' Codes 1–10 step by 0.001 s, 11–19 by 0.01, 20–28 by 0.1, 29–32 by 0.25, 33–34 by 0.5 and
    ' 35–40 by 1; e.g. 30 gives 1.5 s. Unlisted codes give 0.
    Dim sRet As Single = 0

    Select Case nCboWait
      Case 1 : sRet = 0.001
      Case 2 : sRet = 0.002
      Case 3 : sRet = 0.003
      Case 4 : sRet = 0.004
      Case 5 : sRet = 0.005
      Case 6 : sRet = 0.006
      Case 7 : sRet = 0.007
      Case 8 : sRet = 0.008
      Case 9 : sRet = 0.009
      Case 10 : sRet = 0.01
      Case 11 : sRet = 0.02
      Case 12 : sRet = 0.03
      Case 13 : sRet = 0.04
      Case 14 : sRet = 0.05
      Case 15 : sRet = 0.06
      Case 16 : sRet = 0.07
      Case 17 : sRet = 0.08
      Case 18 : sRet = 0.09
      Case 19 : sRet = 0.1
      Case 20 : sRet = 0.2
      Case 21 : sRet = 0.3
      Case 22 : sRet = 0.4
      Case 23 : sRet = 0.5
      Case 24 : sRet = 0.6
      Case 25 : sRet = 0.7
      Case 26 : sRet = 0.8
      Case 27 : sRet = 0.9
      Case 28 : sRet = 1
      Case 29 : sRet = 1.25
      Case 30 : sRet = 1.5
      Case 31 : sRet = 1.75
      Case 32 : sRet = 2
      Case 33 : sRet = 2.5
      Case 34 : sRet = 3
      Case 35 : sRet = 4
      Case 36 : sRet = 5
      Case 37 : sRet = 6
      Case 38 : sRet = 7
      Case 39 : sRet = 8
      Case 40 : sRet = 9
      Case Else : sRet = 0
    End Select

    Return sRet

  End Function

  '***************************************
  'コンボクリック
  Private Function nZzc_AamClk(ByVal qDat As String) As Integer
    ' PerformClick acts on codes 2–5; code 1, returned for empty or unknown text, moves the cursor
    ' without clicking.
    Select Case qDat
      Case "クリック" : Return 2
      Case "ダブルクリック" : Return 3
      Case "トリプルクリック" : Return 4
      Case "右クリック" : Return 5
      Case Else : Return 1
    End Select
  End Function
  '***************************************
  'コンボ判定
  Private Function nZzc_AaxCnd(ByVal qDat As String) As Integer

    ' Code 1, for "AND判定" and any unlisted text, is the default used by DefaultConditionClipboard.
    Select Case qDat
      Case "OR判定" : Return 2
      Case "条件１のみ判定" : Return 3
      Case "条件２のみ判定" : Return 4
      Case Else : Return 1
    End Select

  End Function

  'コンボカウント
  Private Function nZzc_AaxCtn(ByVal qDat As String) As Integer
    ' Codes 2–13 follow the listed delays in increasing order from 10 seconds to 60 minutes; code
    ' 1 covers "しない" and any unlisted text.
    Select Case qDat
      Case "10秒後" : Return 2
      Case "20秒後" : Return 3
      Case "30秒後" : Return 4
      Case "60秒後" : Return 5
      Case "90秒後" : Return 6
      Case "2分後" : Return 7
      Case "3分後" : Return 8
      Case "5分後" : Return 9
      Case "10分後" : Return 10
      Case "20分後" : Return 11
      Case "30分後" : Return 12
      Case "60分後" : Return 13
      Case Else : Return 1
    End Select
  End Function

  'コンボ数判
  Private Function nZzc_AaxNum(ByVal qDat As String) As Integer
    ' Codes 2–7 stand for the six comparisons in the order listed; "－", empty and unknown texts
    ' give 1.
    Select Case qDat
      Case "未満" : Return 2
      Case "以下" : Return 3
      Case "以上" : Return 4
      Case "より大きい" : Return 5
      Case "同値" : Return 6
      Case "以外" : Return 7
      Case Else : Return 1
    End Select
  End Function

End Module
