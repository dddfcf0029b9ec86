' Runs a single-instance analogue clock window: on load it sizes the form, loads saved settings or
' applies defaults, and draws the clock. Each timer tick, and each mouse release, calls makeClock,
' which paints an off-screen bitmap and then copies it to pcb. makeClock calls makeClockTimeInfo
' for the marks or labels and makeClockTime for the hands. Mouse handlers drag the borderless
' form, and the "moment erase" feature hides the clock to the tray, for a pause, or with a fade.
' State such as ClickFromTaskIcon, WorkShowTaskBarIcon and the sizes saved at load is shared
' across these handlers through form fields.
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'スレッド間排他チェック用

    ''時計描画用

    ''時計円中心座標用

    ''''''''''''''''''''''''''''''''''

    ''常に手前&固定表示

    ''タスクトレイ表示フラグ

    ''外観
    '透過表示
    '拡大表示

    '文字盤表示

    ''時計デザイン

    '文字盤色

    '終了時の設定保存

    '瞬間的に消す

    ''''''''''''''''''''''''''''''''''

    '拡大表示のためのキープ


#Region " SubProcedure "

    '#########################################################################################################################################
    '初期表示
    '#########################################################################################################################################
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs in this order: single-instance check, choice of size tier, fixed colours,
        ' settings load with a fallback to defaults, then the first draw. Any exception at any
        ' step is caught below, shown, and closes the form.
        Try
            Dim NewCreated As Boolean

            'スレッド間排他チェック用
            ChackMutex = New Mutex(True, "Designer's Analogue Clock", NewCreated)
            ' The named mutex is requested with initial ownership. NewCreated comes back False
            ' when another process already holds a mutex of that name, so a second copy of the
            ' clock warns the user and asks the application to exit.
            If Not NewCreated Then
                MessageBox.Show(AnalogConst.MSG_MESSAGE_SYSTEM_ON, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Application.Exit()
            End If

            'ウィンドウ～ピクチャーボックスのサイズを定義
            If Me.Height > AnalogConst.SIZE_DEFAULT_BIG_CHACK Then
                Me.Width = AnalogConst.SIZE_DEFAULT_X_BIG
                Me.Height = AnalogConst.SIZE_DEFAULT_X_BIG
                pcb.Width = AnalogConst.SIZE_DEFAULT_X_BIG
                pcb.Height = AnalogConst.SIZE_DEFAULT_X_BIG
                pathStartX = AnalogConst.SIZE_FIXED_SPACE_X_BIG
                pathStartY = AnalogConst.SIZE_FIXED_SPACE_X_BIG
                pathWidth = AnalogConst.SIZE_FIXED_DEFAULT_X_BIG
                pathHeight = AnalogConst.SIZE_FIXED_DEFAULT_X_BIG
                NowClockSize = AnalogConst.SIZE_DEFAULT_X_BIG
            ElseIf Me.Height >= AnalogConst.SIZE_DEFAULT_BIG Then
                Me.Width = AnalogConst.SIZE_DEFAULT_BIG
                Me.Height = AnalogConst.SIZE_DEFAULT_BIG
                pcb.Width = AnalogConst.SIZE_DEFAULT_BIG
                pcb.Height = AnalogConst.SIZE_DEFAULT_BIG
                pathStartX = AnalogConst.SIZE_FIXED_SPACE_BIG
                pathStartY = AnalogConst.SIZE_FIXED_SPACE_BIG
                pathWidth = AnalogConst.SIZE_FIXED_DEFAULT_BIG
                pathHeight = AnalogConst.SIZE_FIXED_DEFAULT_BIG
                NowClockSize = AnalogConst.SIZE_DEFAULT_BIG
            Else
                Me.Width = AnalogConst.SIZE_DEFAULT
                Me.Height = AnalogConst.SIZE_DEFAULT
                pcb.Width = AnalogConst.SIZE_DEFAULT
                pcb.Height = AnalogConst.SIZE_DEFAULT
                pathStartX = AnalogConst.SIZE_FIXED_SPACE
                pathStartY = AnalogConst.SIZE_FIXED_SPACE
                pathWidth = AnalogConst.SIZE_FIXED_DEFAULT
                pathHeight = AnalogConst.SIZE_FIXED_DEFAULT
                NowClockSize = AnalogConst.SIZE_DEFAULT
            End If
            ' These chosen sizes are kept in fields so that later resizing can refer back to them.
            FormWidth = Me.Width
            FormHeight = Me.Height
            PicWidth = pcb.Width
            PicHeight = pcb.Height

            '固定色色設定
            clrClockShadow = Drawing.Color.FromArgb(90, Color.Gray)
            clrFace = Color.Black

            'タスクトレイアイコン以外から開始
            ClickFromTaskIcon = False

            'XML読み込み
            Dim intLoadXML As Integer
            ' LoadXml returns a status code. FILE_ERROR warns the user and then applies the
            ' defaults, and FILE_NOTHING applies the defaults silently. Any other code keeps
            ' whatever LoadXml already applied.
            intLoadXML = LoadXml()

            If intLoadXML = AnalogConst.FILE_ERROR Then
                '設定エラー
                MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_XML_READ & vbNewLine & _
                                              AnalogConst.MSG_MESSAGE_START_DEFAULT, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                'デフォルトセット
                Call setAllDefault()
            ElseIf intLoadXML = AnalogConst.FILE_NOTHING Then
                '設定なし
                Call setAllDefault()
            End If

            'コンポーネント0時刻を描画
            makeClock()

        Catch ex As Exception
            ' Errors during load are treated as fatal: the message includes the exception text and
            ' the form closes.
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM & vbNewLine & ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Resets every setting field to its default and keeps the matching menu check marks in step.
    ''' Each Clr...Check helper is called before one item is checked, so each group ends with
    ''' exactly one mark. The method finishes by resizing the clock with ChangeClockSize. Exceptions
    ''' are passed up to the caller's handler.
    ''' </summary>
    Private Sub setAllDefault()
        Try
            'メニュー初期設定
            Me.TopMost = True
            ShowTopMost = True
            cmdForeFront.Checked = True
            DesiNotifyIcon.Visible = False
            ShowTaskBarIcon = False
            cmdTaskBarIcon.Checked = False
            ' WorkShowTaskBarIcon holds the tray-icon visibility to restore.
            ' DesiNotifyIcon_MouseDown writes it back after the clock returns from the tray.
            WorkShowTaskBarIcon = ShowTaskBarIcon
            Me.Opacity = 1.0
            ShowOpacity = AnalogConst.SHOW_OPACITY_NOTHING
            ClrSkeletonCheck()
            cmdSkeletonNoing.Checked = True
            ShowFixFlg = False
            ShowFix = AnalogConst.SHOW_FIX_OFF
            ClrShowFixCheck()
            cmdShowFixOff.Checked = True
            ShowClockFace = True
            cmdShowFaceOn.Checked = True
            cmdShowFaceOff.Checked = False
            '時計表示デザイン
            ClockDesignInfo = AnalogConst.DESIGN_INFO_DF
            ClrDesignInfoCheck()
            cmdDesignInfoDf.Checked = True
            ClockDesignSecond = AnalogConst.DESIGN_SECOND_ON
            ClrDesignSecondCheck()
            cmdDesignSecondDf.Checked = True
            ClockDesignHandMotionH = AnalogConst.DESIGN_HAND_MOTION_H_AN
            ClrDesignHandMotionHCheck()
            cmdDesignHandMotionHFullA.Checked = True
            ClockDesignHandMotionM = AnalogConst.DESIGN_HAND_MOTION_M_AN
            ClrDesignHandMotionMCheck()
            cmdDesignHandMotionMFullA.Checked = True
            '色設定
            ClrAllClockColor()
            setDefaultColor()
            cmdColorDefault.Checked = True
            ClockColorDefault = True
            '設定ファイル自動保存
            XMLAutoSave = False
            cmdXmlAutoSave.Checked = False
            '瞬間的に消す
            ClrMomentDelCheck()
            cmdMomentDelInTask.Checked = True
            ' The default erase mode is "to tray". The double-click and Ctrl triggers are enabled
            ' and checked, while the time submenu is disabled because the tray branch of
            ' CommMomentErase never uses a sleep time.
            MomentErase = AnalogConst.MOMENT_ERASE_TASK
            cmdMomentDelDbl.Enabled = True
            cmdMomentDelCtrl.Enabled = True
            cmdMomentDelTime.Enabled = False
            cmdMomentDelDbl.Checked = True
            MomentEraseDoubleClick = True
            cmdMomentDelCtrl.Checked = True
            MomentEraseCtrlMove = True
            '瞬間的に消す時間
            ClrMomentDelTimeDblCheck()
            cmdMomentDelTimeDbl07.Checked = True
            ' These durations are in milliseconds, passed as SleepTime to CommMomentErase: 7000 ms
            ' (7 s) for a double click and 3000 ms (3 s) for Ctrl plus mouse entry.
            MomentEraseTimeDoubleClick = 7000
            ClrMomentDelTimeCtrlCheck()
            cmdMomentDelTimeCtrl03.Checked = True
            MomentEraseTimeCtrlMove = 3000
            'サイズデフォルト設定
            ClrSizeCheck()
            Csize40.Checked = True
            ' A difference of 0 selects the largest label font size (15) in makeClockTimeInfo and
            ' the r/20 label offset for rotated labels.
            ClockSizeDiffer = 0
            Call ChangeClockSize(ClockSizeDiffer, 0)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '#########################################################################################################################################
    '時計描画（タイマー毎秒）
    '#########################################################################################################################################
    Private Sub Timer1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer drives the redraw. Because makeClock reads DateTime.Now, the hands follow the
        ' tick rate of the timer. A drawing failure closes the form.
        Try
            'コンポーネント0時刻を描画
            makeClock()
        Catch ex As Exception
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM & vbNewLine & ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End Try
    End Sub

    '#########################################################################################################################################
    'ドラッグ移動
    '#########################################################################################################################################
    Private Sub pcb_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pcb.MouseMove
        ' Dragging moves the form by the cursor's offset from the point where the button was
        ' pressed, measured inside pcb. For example, pressing at (50,60) and moving to (55,58)
        ' shifts the form 5 px right and 2 px up. Dragging is blocked while the position is fixed
        ' (ShowFixFlg) or while ClickFromTaskIcon is still True.
        Try
            If Not ShowFixFlg Then
                If Not ClickFromTaskIcon Then
                    If e.Button = Windows.Forms.MouseButtons.Left Then
                        Me.Left = Me.Left + (e.X - OnClickMouseX)
                        Me.Top = Me.Top + (e.Y - OnClickMouseY)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM & vbNewLine & ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    Private Sub pcb_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pcb.MouseDown
        Try
            ' A press on the clock itself clears the tray-restore flag, which lets dragging work
            ' again. It also records the anchor point that pcb_MouseMove measures from.
            ClickFromTaskIcon = False

            OnClickMouseX = e.X
            OnClickMouseY = e.Y

        Catch ex As Exception
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM & vbNewLine & ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    '#########################################################################################################################################
    '再表示
    '#########################################################################################################################################
    Private Sub pcb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pcb.MouseUp
        ' Redrawing on release repaints the clock after a drag, because the image copied to pcb
        ' through CreateGraphics is not kept when the control repaints.
        Try
            'コンポーネント0時刻を描画
            makeClock()

        Catch ex As Exception
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM & vbNewLine & ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End Try
    End Sub

    '瞬間的に消す
    Private Sub CommMomentErase(ByVal SleepTime As Integer)
        ' Carries out the chosen erase mode on the UI thread. TASK shows the tray icon and hides
        ' the form until the icon is left-clicked. ON hides the form for SleepTime ms, blocking
        ' the UI during the pause. ANI fades out, stays hidden for SleepTime, then fades back in.
        ' Any other MomentErase value does nothing.
        Try
            Select Case MomentErase

                'タスクトレイのみ
                Case AnalogConst.MOMENT_ERASE_TASK
                    ' The tray icon's current visibility is saved first, so the restore in
                    ' DesiNotifyIcon_MouseDown can hide the icon again if it was hidden before.
                    WorkShowTaskBarIcon = DesiNotifyIcon.Visible
                    DesiNotifyIcon.Visible = True
                    Me.Hide()

                '表示無しのみ
                Case AnalogConst.MOMENT_ERASE_ON
                    Me.Visible = False
                    System.Threading.Thread.Sleep(SleepTime)
                    Me.Visible = True

                '徐々に消える→表示無し→徐々に現れる
                Case AnalogConst.MOMENT_ERASE_ANI
                    '現在の透過を保存
                    Dim WorkOpacity As Double
                    WorkOpacity = Me.Opacity

                    Dim WorkOpacityBox As Integer
                    ' The fade works in whole percent, stepping down by 3. From opacity 1.0 it
                    ' runs 100, 97, … 1 (34 steps × 15 ms ≈ 0.5 s). From 0.5 it runs 50, 47, … 2
                    ' (17 steps × 30 ms ≈ 0.5 s). The longer wait at lower opacity keeps the fade
                    ' duration about the same.
                    WorkOpacityBox = CInt(Me.Opacity * 100)
                    Do While WorkOpacityBox > 0
                        Me.Opacity = WorkOpacityBox / 100
                        If WorkOpacity > 0.5 Then
                            System.Threading.Thread.Sleep(15)
                        Else
                            System.Threading.Thread.Sleep(30)
                        End If
                        WorkOpacityBox = WorkOpacityBox - 3
                    Loop

                    Me.Visible = False
                    System.Threading.Thread.Sleep(SleepTime)
                    Me.Visible = True

                    ' The fade-in climbs from 0 in steps of 3 up to the saved percent. From 1.0 it
                    ' goes 0, 3, … 99 and stops before 102.
                    WorkOpacityBox = 0
                    Do While WorkOpacityBox <= (WorkOpacity * 100)
                        Me.Opacity = WorkOpacityBox / 100
                        If WorkOpacity > 0.5 Then
                            System.Threading.Thread.Sleep(15)
                        Else
                            System.Threading.Thread.Sleep(30)
                        End If
                        WorkOpacityBox = WorkOpacityBox + 3
                    Loop
                    ' The final step of the loop can fall short of the saved value (99 rather than
                    ' 100), so the exact original opacity is restored here.
                    Me.Opacity = WorkOpacity
            End Select
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '##########################################################################
    '瞬間的に消す:ダブルクリック時
    '##########################################################################
    Private Sub pcb_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles pcb.DoubleClick
        ' A double click erases only when that trigger is enabled, and it uses the double-click
        ' duration.
        Try
            If MomentEraseDoubleClick Then
                Call CommMomentErase(MomentEraseTimeDoubleClick)
            End If
        Catch ex As Exception
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM & vbNewLine & ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End Try
    End Sub

    '##########################################################################
    'カーソルが上に乗ったタイミングで'瞬間的に消す:Ctrl+移動時
    '##########################################################################
    Private Sub pcb_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pcb.MouseEnter
        Try
            ' The Ctrl trigger fires when the cursor enters the clock. The equality test means
            ' Ctrl must be the only modifier held, so Ctrl+Shift does not trigger it.
            If MomentEraseCtrlMove Then
                If Control.ModifierKeys = Keys.Control Then
                    Call CommMomentErase(MomentEraseTimeCtrlMove)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM & vbNewLine & ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End Try
    End Sub

    '##########################################################################
    'タスクトレイから復帰
    '##########################################################################
    Private Sub DesiNotifyIcon_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DesiNotifyIcon.MouseDown
        ' A left click restores the window from the tray. It sets ClickFromTaskIcon so that
        ' dragging stays blocked until the next press on pcb, puts the tray icon back to its saved
        ' visibility, and shows and activates the form.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ClickFromTaskIcon = True
            DesiNotifyIcon.Visible = WorkShowTaskBarIcon
            Me.Visible = True
            Me.Activate()
        End If
    End Sub

    '#########################################################################################################################################
    'プログラム終了
    '#########################################################################################################################################
    Private Sub NotifyCmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyCmdEnd.Click
        ' When auto-save is on, the settings are written first. A save error is reported but does
        ' not stop the exit, because Me.Close sits outside the Try block.
        Try
            If XMLAutoSave Then
                'XML生成
                SaveXmlFile()
            End If
        Catch ex As Exception
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_XML_AUTO_SAVE & vbNewLine & ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Close()
    End Sub


#End Region

#Region " 時計描画 "
    '#########################################################################################################################################
    '時計描画
    '#########################################################################################################################################
    Private Sub makeClock()
        ' The centre is half the picture-box size. The radius leaves a 20 px margin on each side
        ' for the ring drawn at offset 20. For example, a width of 400 gives r = 180, so the ring
        ' spans 20 to 380.
        Try
            ClineX = (pcb.Size.Width / 2)
            ClineY = (pcb.Size.Height / 2)

            r = (pcb.Size.Width - 40) / 2

            '描画母体
            Dim Grah As Drawing.Graphics
            ' All drawing goes to an off-screen bitmap, which is copied to pcb in a single
            ' DrawImage call at the end.
            Dim bmp As System.Drawing.Bitmap = New Bitmap(pcb.Size.Width, pcb.Size.Height)
            Grah = Drawing.Graphics.FromImage(bmp)
            Grah.Clear(clrClockClrBack)
            Grah.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

            'ペン記録
            Dim penBase As New Pen(clrClockShadow)

            'ベース描画
            penBase.Color = clrClock
            penBase.Width = 8
            With Grah
                .DrawEllipse(penBase, 20, 20, 2 * r, 2 * r)
            End With

            Dim brushEllipse As Drawing.SolidBrush
            brushEllipse = New Drawing.SolidBrush(clrClockBack)

            ' The face fill has a radius of four fifths of r. With r = 180, ellipseMin is 144 and
            ' the filled circle is 288 px across, centred on (ClineX, ClineY).
            Dim ellipseMin, ellipseMax As Single
            ellipseMin = r - (r * 1 / 5)
            ellipseMax = 2 * (r - (r * 1 / 5))

            '文字盤
            Grah.FillEllipse(brushEllipse, ClineX - ellipseMin, ClineY - ellipseMin, ellipseMax, ellipseMax)

            ' Order matters: background, ring, face fill, then marks or labels, and finally the
            ' hands, so the hands are painted on top of everything else.
            makeClockTimeInfo(Grah)
            makeClockTime(Grah)

            '描画終了
            Dim newGraphics As Drawing.Graphics
            ' After copying the bitmap, every GDI object created in this method is disposed.
            newGraphics = pcb.CreateGraphics
            newGraphics.DrawImage(bmp, 0, 0)
            newGraphics.Dispose()
            brushEllipse.Dispose()
            penBase.Dispose()
            Grah.Dispose()
            bmp.Dispose()

            Exit Sub
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '#########################################################################################################################################
    '時刻表示描画
    '#########################################################################################################################################
    Private Sub makeClockTimeInfo(ByRef Grah As Drawing.Graphics)
        ' Draws either tick marks or labels at twelve positions. Position i sits at 30·i degrees
        ' counter-clockwise from 3 o'clock, using cos for x and a subtracted sin for y because
        ' screen y points down. So i = 3 (90°) is 12 o'clock and i = 12 (360°) is 3 o'clock.
        Try
            Dim penBase As New Pen(clrClock)

            Select Case ClockDesignInfo
                '目盛
                Case AnalogConst.DESIGN_INFO_DF, AnalogConst.DESIGN_INFO_LN, AnalogConst.DESIGN_INFO_OV
                    Dim i As Integer
                    Dim nAngle, innerX As Integer
                    Dim desiX, desiY, innerY As Integer
                    For i = 1 To 12
                        nAngle = 30 * i
                        Dim Rad As Double = nAngle / (180 / Math.PI)
                        ' Assigning a Double to these Integer variables rounds the values to whole
                        ' pixels.
                        desiX = Math.Cos(Rad) * r
                        desiY = Math.Sin(Rad) * r
                        ' innerX and innerY hold the x and y of the inner end of a mark, at
                        ' r - r/9. With r = 180 a mark runs from radius 160 to 180.
                        innerX = Math.Cos(Rad) * (r - r / 9)
                        innerY = Math.Sin(Rad) * (r - r / 9)
                        ' DF draws heavy lines at i = 3, 6, 9 and 12 (the quarter positions) and
                        ' dots elsewhere. LN draws lines at all twelve positions. OV falls to the
                        ' Else branch and gets a dot at every position.
                        If (ClockDesignInfo = AnalogConst.DESIGN_INFO_DF And (i = 3 Or i = 6 Or i = 9 Or i = 12)) Or ClockDesignInfo = AnalogConst.DESIGN_INFO_LN Then
                            penBase.Color = Color.FromArgb(200, clrClock)
                            penBase.Width = 5
                            With Grah
                                .DrawLine(penBase, ClineX + innerX, ClineY - innerY, ClineX + desiX, ClineY - desiY)
                            End With
                        Else
                            penBase.Color = clrTimeInfoOther
                            penBase.Width = 6
                            ' A 2×1 ellipse drawn with a 6 px pen produces a small round dot
                            ' centred near the inner end point of the mark.
                            Grah.DrawEllipse(penBase, ClineX + innerX - 1, CType((ClineY - innerY) - 0.5, Single), 2, 1)
                        End If
                    Next

                '数字
                Case AnalogConst.DESIGN_INFO_NUM, AnalogConst.DESIGN_INFO_CH, AnalogConst.DESIGN_INFO_STAR, AnalogConst.DESIGN_INFO_ZOD
                    ' Each label array is indexed by i. Index 0 is never read, because the loop
                    ' runs from 1 to 12. i = 1 is at 30°, the 2 o'clock spot, which is why index 1
                    ' holds "2", index 3 holds "12" and index 12 holds "3".
                    Dim NumberPoint(12) As String
                    NumberPoint(0) = "0"
                    NumberPoint(1) = "2"
                    NumberPoint(2) = "1"
                    NumberPoint(3) = "12"
                    NumberPoint(4) = "11"
                    NumberPoint(5) = "10"
                    NumberPoint(6) = "9"
                    NumberPoint(7) = "8"
                    NumberPoint(8) = "7"
                    NumberPoint(9) = "6"
                    NumberPoint(10) = "5"
                    NumberPoint(11) = "4"
                    NumberPoint(12) = "3"
                    'ローマ数字
                    Dim NumberPointRoman(12) As String
                    NumberPointRoman(0) = "0"
                    NumberPointRoman(1) = "Ⅱ"
                    NumberPointRoman(2) = "Ⅰ"
                    NumberPointRoman(3) = "ⅩⅡ"
                    NumberPointRoman(4) = "ⅩⅠ"
                    NumberPointRoman(5) = "Ⅹ"
                    NumberPointRoman(6) = "Ⅸ"
                    NumberPointRoman(7) = "Ⅷ"
                    NumberPointRoman(8) = "Ⅶ"
                    NumberPointRoman(9) = "Ⅵ"
                    NumberPointRoman(10) = "Ⅴ"
                    NumberPointRoman(11) = "Ⅳ"
                    NumberPointRoman(12) = "Ⅲ"
                    'Wingdings
                    Dim NumberPointWing(12) As String
                    NumberPointWing(0) = "0"
                    NumberPointWing(1) = "h"
                    NumberPointWing(2) = "g"
                    NumberPointWing(3) = "f"
                    NumberPointWing(4) = "e"
                    NumberPointWing(5) = "d"
                    NumberPointWing(6) = "c"
                    NumberPointWing(7) = "b"
                    NumberPointWing(8) = "a"
                    NumberPointWing(9) = "`"
                    NumberPointWing(10) = "_"
                    NumberPointWing(11) = "^"
                    NumberPointWing(12) = "i"
                    '十二支
                    Dim NumberPointEto(12) As String
                    NumberPointEto(0) = "0"
                    NumberPointEto(1) = "寅"
                    NumberPointEto(2) = "丑"
                    NumberPointEto(3) = "子"
                    NumberPointEto(4) = "亥"
                    NumberPointEto(5) = "戌"
                    NumberPointEto(6) = "酉"
                    NumberPointEto(7) = "申"
                    NumberPointEto(8) = "未"
                    NumberPointEto(9) = "午"
                    NumberPointEto(10) = "巳"
                    NumberPointEto(11) = "辰"
                    NumberPointEto(12) = "卯"

                    Dim NumberPointBase As String()
                    Dim i As Integer

                    'フォント
                    Dim fnt As Font
                    ' The font size shrinks as ClockSizeDiffer grows: 0→15, 50→13, 100→11, 150→9,
                    ' 200→7, and any other value falls back to 15. The final Else branch of each
                    ' case covers both ZOD and any other label design.
                    Select Case ClockSizeDiffer
                        Case 0
                            If ClockDesignInfo = AnalogConst.DESIGN_INFO_NUM Then
                                NumberPointBase = NumberPoint
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 15, FontStyle.Regular)
                            ElseIf ClockDesignInfo = AnalogConst.DESIGN_INFO_CH Then
                                NumberPointBase = NumberPointRoman
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 15, FontStyle.Regular)
                            ElseIf ClockDesignInfo = AnalogConst.DESIGN_INFO_STAR Then
                                NumberPointBase = NumberPointWing
                                fnt = New Font("Wingdings", 15, FontStyle.Regular)
                            Else
                                NumberPointBase = NumberPointEto
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 15, FontStyle.Regular)
                            End If
                        Case 50
                            If ClockDesignInfo = AnalogConst.DESIGN_INFO_NUM Then
                                NumberPointBase = NumberPoint
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 13, FontStyle.Regular)
                            ElseIf ClockDesignInfo = AnalogConst.DESIGN_INFO_CH Then
                                NumberPointBase = NumberPointRoman
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 13, FontStyle.Regular)
                            ElseIf ClockDesignInfo = AnalogConst.DESIGN_INFO_STAR Then
                                NumberPointBase = NumberPointWing
                                fnt = New Font("Wingdings", 13, FontStyle.Regular)
                            Else
                                NumberPointBase = NumberPointEto
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 13, FontStyle.Regular)
                            End If
                        Case 100
                            If ClockDesignInfo = AnalogConst.DESIGN_INFO_NUM Then
                                NumberPointBase = NumberPoint
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 11, FontStyle.Regular)
                            ElseIf ClockDesignInfo = AnalogConst.DESIGN_INFO_CH Then
                                NumberPointBase = NumberPointRoman
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 11, FontStyle.Regular)
                            ElseIf ClockDesignInfo = AnalogConst.DESIGN_INFO_STAR Then
                                NumberPointBase = NumberPointWing
                                fnt = New Font("Wingdings", 11, FontStyle.Regular)
                            Else
                                NumberPointBase = NumberPointEto
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 11, FontStyle.Regular)
                            End If
                        Case 150
                            If ClockDesignInfo = AnalogConst.DESIGN_INFO_NUM Then
                                NumberPointBase = NumberPoint
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 9, FontStyle.Regular)
                            ElseIf ClockDesignInfo = AnalogConst.DESIGN_INFO_CH Then
                                NumberPointBase = NumberPointRoman
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 9, FontStyle.Regular)
                            ElseIf ClockDesignInfo = AnalogConst.DESIGN_INFO_STAR Then
                                NumberPointBase = NumberPointWing
                                fnt = New Font("Wingdings", 9, FontStyle.Regular)
                            Else
                                NumberPointBase = NumberPointEto
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 9, FontStyle.Regular)
                            End If
                        Case 200
                            If ClockDesignInfo = AnalogConst.DESIGN_INFO_NUM Then
                                NumberPointBase = NumberPoint
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 7, FontStyle.Regular)
                            ElseIf ClockDesignInfo = AnalogConst.DESIGN_INFO_CH Then
                                NumberPointBase = NumberPointRoman
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 7, FontStyle.Regular)
                            ElseIf ClockDesignInfo = AnalogConst.DESIGN_INFO_STAR Then
                                NumberPointBase = NumberPointWing
                                fnt = New Font("Wingdings", 7, FontStyle.Regular)
                            Else
                                NumberPointBase = NumberPointEto
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 7, FontStyle.Regular)
                            End If
                        Case Else
                            If ClockDesignInfo = AnalogConst.DESIGN_INFO_NUM Then
                                NumberPointBase = NumberPoint
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 15, FontStyle.Regular)
                            ElseIf ClockDesignInfo = AnalogConst.DESIGN_INFO_CH Then
                                NumberPointBase = NumberPointRoman
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 15, FontStyle.Regular)
                            ElseIf ClockDesignInfo = AnalogConst.DESIGN_INFO_STAR Then
                                NumberPointBase = NumberPointWing
                                fnt = New Font("Wingdings", 15, FontStyle.Regular)
                            Else
                                NumberPointBase = NumberPointEto
                                fnt = New Font("HGP創英角ｺﾞｼｯｸUB", 15, FontStyle.Regular)
                            End If
                    End Select

                    Dim brush As SolidBrush = New SolidBrush(clrTimeInfoOther)

                    Dim sf As New StringFormat()
                    sf.FormatFlags = StringFormatFlags.DisplayFormatControl

                    Dim r_turn As Integer
                    ' The first rotation is 420°, which equals 60° clockwise from the top, the 2
                    ' o'clock spot that matches label i = 1. Each rotated label then subtracts 30:
                    ' i = 3 gives 360° (the top, "ⅩⅡ") and i = 12 gives 90° (3 o'clock).
                    r_turn = 420

                    For i = 1 To 12
                        Dim nAngle As Integer
                        Dim desiX, desiY As Single
                        nAngle = 30 * i
                        Dim Rad As Double = nAngle / (180 / Math.PI)
                        ' Labels are placed at r − r/8.6. With r = 180, that is about 159 px from
                        ' the centre.
                        desiX = Math.Cos(Rad) * (r - r / 8.6)
                        desiY = Math.Sin(Rad) * (r - r / 8.6)
                        Dim sizeF As System.Drawing.SizeF
                        sizeF = Grah.MeasureString(NumberPointBase(i), fnt)
                        Dim labelX, labelY As Single
                        ' Numbers, Wingdings and zodiac labels stay upright and are centred on
                        ' their point using the measured string size. Only the Roman (CH) labels
                        ' take the rotated path.
                        If ClockDesignInfo = AnalogConst.DESIGN_INFO_NUM Or ClockDesignInfo = AnalogConst.DESIGN_INFO_STAR Or ClockDesignInfo = AnalogConst.DESIGN_INFO_ZOD Then
                            '回転なし
                            labelX = ClineX + desiX - (sizeF.Width / 2)
                            labelY = ClineY - desiY - (sizeF.Height / 2)
                            Grah.DrawString(NumberPointBase(i), fnt, brush, labelX, labelY, sf)
                        Else
                            ' For rotated labels the origin moves to the centre and the axes turn,
                            ' so each label is drawn centred on x = 0 and placed just inside the
                            ' rim on the negative y axis.
                            Grah.ResetTransform()
                            Grah.TranslateTransform(ClineX, ClineY)
                            Grah.RotateTransform(r_turn)

                            ' a) 数字ラベル

                            Dim N_moSizeX As Single
                            Dim N_moSizeY As Single

                            N_moSizeX = -(sizeF.Width / 2)

                            ' Smaller size differences keep labels closer to the rim. With r =
                            ' 180, the label top sits at y = −171 (r/20), or at y = −168 (r/15)
                            ' when ClockSizeDiffer is 150 or more.
                            If ClockSizeDiffer < 150 Then
                                N_moSizeY = -(r - (r / 20))
                            Else
                                N_moSizeY = -(r - (r / 15))
                            End If

                            Grah.DrawString(NumberPointBase(i), fnt, brush, N_moSizeX, N_moSizeY, sf)
                            r_turn = r_turn - 30
                        End If
                    Next

                    ' The transform is reset so that makeClockTime draws the hands in
                    ' untransformed coordinates on the same Graphics object.
                    Grah.ResetTransform()
                    fnt.Dispose()
                    brush.Dispose()
                    sf.Dispose()
            End Select
            ' If ClockDesignInfo matches neither group, no marks or labels are drawn and only this
            ' pen is released.
            penBase.Dispose()

            Exit Sub
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '#########################################################################################################################################
    '針描画
    '#########################################################################################################################################
    Private Sub makeClockTime(ByRef Grah As Drawing.Graphics)
        ' The current time is read once, so every hand reflects the same instant. The hour hand
        ' receives the minutes and the minute hand receives the seconds. The second hand is drawn
        ' for every design setting except DESIGN_SECOND_OFF.
        Try
            Dim targetNow As DateTime = DateTime.Now
            Dim targetHour As Integer = targetNow.Hour
            Dim targetMinute As Integer = targetNow.Minute
            Dim targetSecond As Integer = targetNow.Second

            ' makeClockFace is called before the hands and receives only the hour. The hands that
            ' follow are painted over it.
            Call makeClockFace(Grah, targetHour)
            Call makeClockHour(Grah, targetHour, targetMinute)
            Call makeClockMinute(Grah, targetMinute, targetSecond)
            If ClockDesignSecond <> AnalogConst.DESIGN_SECOND_OFF Then
                Call makeClockSecond(Grah, targetSecond)
            End If

            Exit Sub
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

#End Region

End Class
