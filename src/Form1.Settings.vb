' Restores the clock window's saved settings from an XML file beside the executable, and handles
' the menu commands to reload settings, show version information, open the home page and quit.
' LoadXml reads the file through clsXml.GetXmlFile and copies each value into the form's fields.
' It then moves the window, sets opacity and size, and checks the matching menu items, replacing
' an unrecognized value with a default for most of the option settings. It returns FILE_OK,
' FILE_NOTHING or FILE_ERROR instead of throwing, and cmdXmlLoad_Click turns the last two into
' message boxes. cmdQuit_Click saves through SaveXmlFile only when XMLAutoSave is set, then closes
' the form whether or not saving worked.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Xml.Serialization

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '************************************************************
    '* メニュー情報読込
    '************************************************************
    Private Function LoadXml() As Integer

        ' Starts as FILE_ERROR, so any path that does not reach an explicit assignment reports
        ' failure; the function's name serves as its return variable.
        LoadXml = AnalogConst.FILE_ERROR

        ' Any exception below ends in the Catch and yields FILE_ERROR, including one rethrown by
        ' GetXmlFile for unreadable or malformed XML; properties and menu checks applied before
        ' the failure stay in effect.
        Try
            'xmlオブジェクト呼び出し
            Dim cls As New clsXml
            '実行中のアセンブリオブジェクトのロケーションからフォルダパスを取得
            Dim asm As System.Reflection.Assembly = _
            System.Reflection.Assembly.GetExecutingAssembly()
            ' The path is built as in clsXml.GetXmlFile, by plain string concatenation with no
            ' separator added, so this existence check tests the same file that GetXmlFile then
            ' opens.
            Dim fn As String = Path.GetDirectoryName(asm.Location) + AnalogConst.FILE_XML_SETTING_NAME
            'ファイル存在チェック

            If File.Exists(fn) Then
                'ファイルが存在したら取り込み
                Dim clsX As clsXmlItem
                ' GetXmlFile opens the file again on its own; if the file cannot be read at that
                ' point, the exception lands in the Catch below.
                clsX = cls.GetXmlFile

                '初期設定ファイルを読込
                Me.Left = clsX.StartPointX
                ' The saved position is applied first; the corner cases of ShowFix further down
                ' overwrite Left and Top, while SHOW_FIX_ON and SHOW_FIX_OFF keep this position.
                Me.Top = clsX.StartPointY

                '最前列表示レイヤーを設置
                ShowTopMost = clsX.ShowTopMost
                If ShowTopMost = True Then
                    Me.TopMost = True
                    Me.cmdForeFront.Checked = True
                Else
                    Me.TopMost = False
                    Me.cmdForeFront.Checked = False
                End If

                '透明度設定を行う
                ShowOpacity = clsX.ShowOpacity
                ' ClrSkeletonCheck runs before the Select, so only the one item set by the
                ' matching case ends up checked. Each level maps to a fixed Opacity; for example,
                ' SHOW_OPACITY_NORMAL gives 0.65, a window 65 percent opaque.
                ClrSkeletonCheck()
                Select Case ShowOpacity
                    Case AnalogConst.SHOW_OPACITY_NOTHING
                        Me.Opacity = 1.0
                        cmdSkeletonNoing.Checked = True
                    Case AnalogConst.SHOW_OPACITY_STRONG
                        Me.Opacity = 0.85
                        cmdSkeletonStrong.Checked = True
                    Case AnalogConst.SHOW_OPACITY_NORMAL
                        Me.Opacity = 0.65
                        cmdSkeletonNormal.Checked = True
                    Case AnalogConst.SHOW_OPACITY_LIGHT
                        Me.Opacity = 0.45
                        cmdSkeletonLight.Checked = True
                    Case AnalogConst.SHOW_OPACITY_MOSTLIGHT
                        Me.Opacity = 0.25
                        cmdSkeletonMostLight.Checked = True
                    ' An unknown stored level falls back to fully opaque and is written back into
                    ' ShowOpacity, so the field holds a recognized level from here on.
                    Case Else
                        Me.Opacity = 1.0
                        cmdSkeletonNoing.Checked = True
                        ShowOpacity = AnalogConst.SHOW_OPACITY_NOTHING
                End Select

                '時計の大きさを設定する
                ClockSizeDiffer = clsX.ClockSizeDiffer
                ' ClockSizeDiffer is recognized only at the five steps 0, 50, 100, 150 and 200,
                ' checking Csize40 down to Csize20. Each step of 50 lowers the item's suffix by 5,
                ' so 100 checks Csize30.
                ClrSizeCheck()
                Select Case ClockSizeDiffer
                    Case 0
                        Me.Csize40.Checked = True
                        ChangeClockSize(ClockSizeDiffer, 0)
                    Case 50
                        Me.Csize35.Checked = True
                        ChangeClockSize(ClockSizeDiffer, 0)
                    Case 100
                        Me.Csize30.Checked = True
                        ChangeClockSize(ClockSizeDiffer, 0)
                    Case 150
                        Me.Csize25.Checked = True
                        ChangeClockSize(ClockSizeDiffer, 0)
                    Case 200
                        Me.Csize20.Checked = True
                        ChangeClockSize(ClockSizeDiffer, 0)
                    ' Any other value, such as 75, is reset to 0 before resizing, so from this
                    ' method ChangeClockSize only ever receives one of the five steps.
                    Case Else
                        Me.Csize40.Checked = True
                        ClockSizeDiffer = 0
                        ChangeClockSize(ClockSizeDiffer, 0)
                End Select

                '画面固定メニュー設定を行う
                ShowFix = clsX.ShowFix
                ' This block runs after ChangeClockSize, so the corner formulas below read
                ' Me.Width and Me.Height as they stand once the size step has been applied.
                ClrShowFixCheck()
                Select Case ShowFix
                    Case AnalogConst.SHOW_FIX_OFF
                        ' ShowFixFlg ends True for every case except SHOW_FIX_OFF and unknown
                        ' values; SHOW_FIX_ON sets it without moving the window.
                        ShowFixFlg = False
                        Me.cmdShowFixOff.Checked = True
                    Case AnalogConst.SHOW_FIX_ON
                        ShowFixFlg = True
                        Me.cmdShowFixOn.Checked = True
                    Case AnalogConst.SHOW_FIX_LEFT_UP
                        ' Corners put the form SIZE_FIXED_SPACE (17 px) past the screen edge.
                        ' For example, a 1920 px wide screen and a 400 px form give
                        ' Left = 1920 - 400 + 17 = 1537.
                        Me.Left = -AnalogConst.SIZE_FIXED_SPACE
                        Me.Top = -AnalogConst.SIZE_FIXED_SPACE
                        ShowFixFlg = True
                        Me.cmdShowFixLeftUp.Checked = True
                    Case AnalogConst.SHOW_FIX_RIGHT_UP
                        ' Right and bottom corners are measured against the primary screen's full
                        ' Bounds, not its working area, so any taskbar space is counted in the
                        ' width and height.
                        Me.Left = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width + AnalogConst.SIZE_FIXED_SPACE
                        Me.Top = -AnalogConst.SIZE_FIXED_SPACE
                        ShowFixFlg = True
                        Me.cmdShowFixRightUp.Checked = True
                    Case AnalogConst.SHOW_FIX_LEFT_DOWN
                        Me.Left = -AnalogConst.SIZE_FIXED_SPACE
                        Me.Top = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height + AnalogConst.SIZE_FIXED_SPACE
                        ShowFixFlg = True
                        Me.cmdShowFixLeftDown.Checked = True
                    Case AnalogConst.SHOW_FIX_RIGHT_DOWN
                        Me.Left = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width + AnalogConst.SIZE_FIXED_SPACE
                        Me.Top = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height + AnalogConst.SIZE_FIXED_SPACE
                        ShowFixFlg = True
                        Me.cmdShowFixRightDown.Checked = True
                    ' An unknown value is treated as SHOW_FIX_OFF and written back, leaving the
                    ' window at the saved position.
                    Case Else
                        ShowFixFlg = False
                        ShowFix = AnalogConst.SHOW_FIX_OFF
                        Me.cmdShowFixOff.Checked = True
                End Select

                '文字盤表示設定
                ShowClockFace = clsX.ShowClockFace
                ' ShowClockFace is a Boolean, so both menu items are set explicitly here, with no
                ' clear call and no fallback.
                If ShowClockFace = True Then
                    Me.cmdShowFaceOn.Checked = True
                    Me.cmdShowFaceOff.Checked = False
                Else
                    Me.cmdShowFaceOn.Checked = False
                    Me.cmdShowFaceOff.Checked = True
                End If

                '文字盤情報部設定
                ClockDesignInfo = clsX.ClockDesignInfo
                ' Each of the eight recognized design values checks its own item after
                ' ClrDesignInfoCheck has cleared them; any other value reverts to DESIGN_INFO_DF.
                ClrDesignInfoCheck()
                Select Case ClockDesignInfo
                    Case AnalogConst.DESIGN_INFO_DF
                        Me.cmdDesignInfoDf.Checked = True
                    Case AnalogConst.DESIGN_INFO_LN
                        Me.cmdDesignInfoLn.Checked = True
                    Case AnalogConst.DESIGN_INFO_OV
                        Me.cmdDesignInfoOv.Checked = True
                    Case AnalogConst.DESIGN_INFO_NUM
                        Me.cmdDesignInfoNum.Checked = True
                    Case AnalogConst.DESIGN_INFO_CH
                        Me.cmdDesignInfoCh.Checked = True
                    Case AnalogConst.DESIGN_INFO_STAR
                        Me.cmdDesignInfoStar.Checked = True
                    Case AnalogConst.DESIGN_INFO_ZOD
                        Me.cmdDesignInfoZod.Checked = True
                    Case AnalogConst.DESIGN_INFO_NO
                        Me.cmdDesignInfoNo.Checked = True
                    Case Else
                        ClockDesignInfo = AnalogConst.DESIGN_INFO_DF
                        Me.cmdDesignInfoDf.Checked = True
                End Select

                '秒針表示設定
                ClockDesignSecond = clsX.ClockDesignSecond
                ' The second-hand block and the two hand-motion blocks below follow the same
                ' clear, check and fall-back pattern, defaulting to DESIGN_SECOND_ON and to the
                ' _AN motions.
                ClrDesignSecondCheck()
                Select Case ClockDesignSecond
                    Case AnalogConst.DESIGN_SECOND_ON
                        Me.cmdDesignSecondDf.Checked = True
                    Case AnalogConst.DESIGN_SECOND_OFF
                        Me.cmdDesignSecondNo.Checked = True
                    Case Else
                        ClockDesignSecond = AnalogConst.DESIGN_SECOND_ON
                        Me.cmdDesignSecondDf.Checked = True
                End Select

                '時針挙動設定
                ClockDesignHandMotionH = clsX.ClockDesignHandMotionH
                ClrDesignHandMotionHCheck()
                Select Case ClockDesignHandMotionH
                    Case AnalogConst.DESIGN_HAND_MOTION_H_AN
                        Me.cmdDesignHandMotionHFullA.Checked = True
                    Case AnalogConst.DESIGN_HAND_MOTION_H_DI
                        Me.cmdDesignHandMotionHDig.Checked = True
                    Case Else
                        ClockDesignHandMotionH = AnalogConst.DESIGN_HAND_MOTION_H_AN
                        Me.cmdDesignHandMotionHFullA.Checked = True
                End Select

                '分針挙動設定
                ClockDesignHandMotionM = clsX.ClockDesignHandMotionM
                ClrDesignHandMotionMCheck()
                Select Case ClockDesignHandMotionM
                    Case AnalogConst.DESIGN_HAND_MOTION_M_AN
                        Me.cmdDesignHandMotionMFullA.Checked = True
                    Case AnalogConst.DESIGN_HAND_MOTION_M_DI
                        Me.cmdDesignHandMotionMDig.Checked = True
                    Case Else
                        ClockDesignHandMotionM = AnalogConst.DESIGN_HAND_MOTION_M_AN
                        Me.cmdDesignHandMotionMFullA.Checked = True
                End Select

                '色指定設定ファイル取り込み
                ClrAllClockColor()
                ' The chain below applies the first flag that is True, in the order Default,
                ' BkDiamond, MtCrystal, DeepForest, ClassicYellow, OceanBlue, SweetPink, Custom.
                ' If a file marks both DeepForest and SweetPink, only DeepForest is applied and
                ' checked.
                ClockColorDefault = clsX.ClockColorDefault
                ClockColorBkDiamond = clsX.ClockColorBkDiamond
                ClockColorMtCrystal = clsX.ClockColorMtCrystal
                ClockColorDeepForest = clsX.ClockColorDeepForest
                ClockColorClassicYellow = clsX.ClockColorClassicYellow
                ClockColorOceanBlue = clsX.ClockColorOceanBlue
                ClockColorSweetPink = clsX.ClockColorSweetPink
                ClockColorCustom = clsX.ClockColorCustom

                'チックを入れる
                If ClockColorDefault = True Then
                    ' Each branch sets its flag True again after calling its color routine, so the
                    ' field matches the checked menu item whatever that routine did to the flags.
                    Call setDefaultColor()
                    Me.cmdColorDefault.Checked = True
                    ClockColorDefault = True
                ElseIf ClockColorBkDiamond = True Then
                    Call setBkDiamondColor()
                    Me.cmdColorBkDiamond.Checked = True
                    ClockColorBkDiamond = True
                ElseIf ClockColorMtCrystal = True Then
                    Call setMtCrystalColor()
                    Me.cmdColorMtCrystal.Checked = True
                    ClockColorMtCrystal = True
                ElseIf ClockColorDeepForest = True Then
                    Call setDeepForestColor()
                    Me.cmdColorDeepForest.Checked = True
                    ClockColorDeepForest = True
                ElseIf ClockColorClassicYellow = True Then
                    Call setClassicYellowColor()
                    Me.cmdColorClassicYellow.Checked = True
                    ClockColorClassicYellow = True
                ElseIf ClockColorOceanBlue = True Then
                    Call setOceanBlueColor()
                    Me.cmdColorOceanBlue.Checked = True
                    ClockColorOceanBlue = True
                ElseIf ClockColorSweetPink = True Then
                    Call setSweetPinkColor()
                    Me.cmdColorSweetPink.Checked = True
                    ClockColorSweetPink = True
                ElseIf ClockColorCustom = True Then
                    Dim retCustom As Integer

                    ' setCustomColor returns its own status; when it is not FILE_OK the default
                    ' colors are drawn instead, while the Custom item stays checked and
                    ' ClockColorCustom stays True.
                    retCustom = setCustomColor()
                    Me.cmdColorCustom.Checked = True
                    ClockColorCustom = True
                    If retCustom <> AnalogConst.FILE_OK Then
                        Call setDefaultColor()
                    End If

                Else

                    '各色指定項目に通常色を設定する
                    clrClock = Color.FromName(clsX.ClockColor)
                    ' With no preset flag set, the nine colors come from names stored in the file.
                    ' Color.FromName does not throw on an unrecognized name but returns a color
                    ' whose ARGB components are all 0, so a misspelled name gives transparent
                    ' black rather than an error.
                    clrClockBack = Color.FromName(clsX.ClockBackColor)
                    clrClockClrBack = Color.FromName(clsX.ClockBackClrColor)
                    clrTimeInfoOther = Color.FromName(clsX.TimeInfoColor)
                    clrHour = Color.FromName(clsX.HourColor)
                    clrHourOut = Color.FromName(clsX.HourOutColor)
                    clrMinute = Color.FromName(clsX.MinuteColor)
                    clrMinuteOut = Color.FromName(clsX.MinuteOutColor)
                    clrSecond = Color.FromName(clsX.SecondColor)

                    '色情報チェックパート
                    Call setColorChackBox()

                End If

                '瞬間消去方式設定
                MomentErase = clsX.MomentErase
                ' The erase modes differ in which sub-options stay enabled. MOMENT_ERASE_OFF
                ' disables double-click, Ctrl-move and the time submenu, and MOMENT_ERASE_TASK
                ' keeps the first two but disables the time submenu. ON and ANI enable all three,
                ' and an unknown mode becomes ON.
                ClrMomentDelCheck()
                Select Case MomentErase
                    Case AnalogConst.MOMENT_ERASE_TASK
                        Me.cmdMomentDelInTask.Checked = True
                        Me.cmdMomentDelDbl.Enabled = True
                        Me.cmdMomentDelCtrl.Enabled = True
                        Me.cmdMomentDelTime.Enabled = False
                    Case AnalogConst.MOMENT_ERASE_ON
                        Me.cmdMomentDelOn.Checked = True
                        Me.cmdMomentDelDbl.Enabled = True
                        Me.cmdMomentDelCtrl.Enabled = True
                        Me.cmdMomentDelTime.Enabled = True
                    Case AnalogConst.MOMENT_ERASE_ANI
                        Me.cmdMomentDelAni.Checked = True
                        Me.cmdMomentDelDbl.Enabled = True
                        Me.cmdMomentDelCtrl.Enabled = True
                        Me.cmdMomentDelTime.Enabled = True
                    Case AnalogConst.MOMENT_ERASE_OFF
                        Me.cmdMomentDelOff.Checked = True
                        Me.cmdMomentDelDbl.Enabled = False
                        Me.cmdMomentDelCtrl.Enabled = False
                        Me.cmdMomentDelTime.Enabled = False
                    Case Else
                        Me.cmdMomentDelOn.Checked = True
                        Me.cmdMomentDelDbl.Enabled = True
                        Me.cmdMomentDelCtrl.Enabled = True
                        Me.cmdMomentDelTime.Enabled = True
                        MomentErase = AnalogConst.MOMENT_ERASE_ON
                End Select

                'MomentEraseDoubleClick
                MomentEraseDoubleClick = clsX.MomentEraseDoubleClick
                ' These two checks are restored from the file even when the items were disabled
                ' above, so the choice survives while its mode is off.
                If MomentEraseDoubleClick = True Then
                    Me.cmdMomentDelDbl.Checked = True
                Else
                    Me.cmdMomentDelDbl.Checked = False
                End If
                'MomentEraseCtrlMove
                MomentEraseCtrlMove = clsX.MomentEraseCtrlMove
                If MomentEraseCtrlMove = True Then
                    Me.cmdMomentDelCtrl.Checked = True
                Else
                    Me.cmdMomentDelCtrl.Checked = False
                End If

                'MomentEraseTimeDoubleClick
                MomentEraseTimeDoubleClick = clsX.MomentEraseTimeDoubleClick
                ' Recognized values are 1000, 3000, 5000, 7000, 10000, 30000 and 60000, and the
                ' item suffix is the value divided by 1000, so 30000 checks cmdMomentDelTimeDbl30.
                ' A value above 3600000 is capped at 3600000 with no item checked. Any other
                ' value, such as 0 or 2000, is kept unchanged with every item unchecked.
                ClrMomentDelTimeDblCheck()
                Select Case MomentEraseTimeDoubleClick
                    Case 1000
                        Me.cmdMomentDelTimeDbl01.Checked = True
                    Case 3000
                        Me.cmdMomentDelTimeDbl03.Checked = True
                    Case 5000
                        Me.cmdMomentDelTimeDbl05.Checked = True
                    Case 7000
                        Me.cmdMomentDelTimeDbl07.Checked = True
                    Case 10000
                        Me.cmdMomentDelTimeDbl10.Checked = True
                    Case 30000
                        Me.cmdMomentDelTimeDbl30.Checked = True
                    Case 60000
                        Me.cmdMomentDelTimeDbl60.Checked = True
                    Case Is > 3600000
                        MomentEraseTimeDoubleClick = 3600000
                End Select

                '	MomentEraseTimeCtrlMove
                MomentEraseTimeCtrlMove = clsX.MomentEraseTimeCtrlMove
                ' Same mapping and cap as the double-click time above: 5000 checks
                ' cmdMomentDelTimeCtrl05, and 4000000 becomes 3600000.
                ClrMomentDelTimeCtrlCheck()
                Select Case MomentEraseTimeCtrlMove
                    Case 1000
                        Me.cmdMomentDelTimeCtrl01.Checked = True
                    Case 3000
                        Me.cmdMomentDelTimeCtrl03.Checked = True
                    Case 5000
                        Me.cmdMomentDelTimeCtrl05.Checked = True
                    Case 7000
                        Me.cmdMomentDelTimeCtrl07.Checked = True
                    Case 10000
                        Me.cmdMomentDelTimeCtrl10.Checked = True
                    Case 30000
                        Me.cmdMomentDelTimeCtrl30.Checked = True
                    Case 60000
                        Me.cmdMomentDelTimeCtrl60.Checked = True
                    Case Is > 3600000
                        MomentEraseTimeCtrlMove = 3600000
                End Select

                '	ShowTaskBarIcon
                ShowTaskBarIcon = clsX.ShowTaskBarIcon
                'MDI子フォーム実行用のワーク変数へ転送
                WorkShowTaskBarIcon = ShowTaskBarIcon

                ' The notify icon's visibility follows the flag directly, so the tray icon appears
                ' or disappears as soon as the file is loaded.
                If ShowTaskBarIcon = True Then
                    Me.DesiNotifyIcon.Visible = True
                    Me.cmdTaskBarIcon.Checked = True
                Else
                    Me.DesiNotifyIcon.Visible = False
                    Me.cmdTaskBarIcon.Checked = False
                End If

                '	XMLAutoSave
                XMLAutoSave = clsX.XMLAutoSave
                If XMLAutoSave = True Then
                    Me.cmdXmlAutoSave.Checked = True
                Else
                    Me.cmdXmlAutoSave.Checked = False
                End If

                ' FILE_OK is assigned only after every setting has been applied, so a load
                ' interrupted by an exception never reports success.
                LoadXml = AnalogConst.FILE_OK
            Else
                ' A missing file leaves the form untouched and returns FILE_NOTHING, which the
                ' caller reports as a warning instead of a read error.
                LoadXml = AnalogConst.FILE_NOTHING
            End If

        Catch ex As Exception
            LoadXml = AnalogConst.FILE_ERROR
        End Try

    End Function


    '************************************************************
    '* 設定ファイル読込
    '************************************************************
    Private Sub cmdXmlLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXmlLoad.Click

        Try
            '設定ファイルの呼び出し処理を行う
            Dim ret As Integer
            ' LoadXml handles its own exceptions and returns a code, and FILE_OK shows nothing.
            ' This Catch handles only other failures, reporting them and closing the form.
            ret = Me.LoadXml()
            Select Case ret
                Case AnalogConst.FILE_ERROR
                    MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_XML_READ, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case AnalogConst.FILE_NOTHING
                    MessageBox.Show(AnalogConst.MSG_MESSAGE_XML_NOTHING, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select

        Catch ex As Exception
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM & vbCrLf & ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try

    End Sub


    '************************************************************
    '* バージョン表記
    '************************************************************
    Private Sub cmdVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVersion.Click

        MessageBox.Show(AnalogConst.MSG_MESSAGE_VERSION_INFO & vbCrLf & vbCrLf & AnalogConst.MSG_MESSAGE_VERSION_COPYRIGHT, AnalogConst.MSG_TITLE_VERSION_INFO, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub


    '************************************************************
    '* ホームページ
    '************************************************************
    Private Sub cmdHomepage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHomepage.Click

        Try

            'ブラウザ起動
            ' Passing a URL to Process.Start opens it through the shell's default handler. A
            ' failure is reported, but the form stays open.
            System.Diagnostics.Process.Start(AnalogConst.URL_HOME_PAGE)

        Catch ex As Exception
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM & vbCrLf & ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    '************************************************************
    '* 終了
    '************************************************************
    Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click

        ' Only the save sits inside the Try; a save error is reported, and Close still runs
        ' afterwards because it lies outside the Try.
        Try
            'XML自動保存フラグを調べる
            If XMLAutoSave = True Then
                SaveXmlFile()
            End If

        Catch ex As Exception
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_XML_AUTO_SAVE & vbCrLf & ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        '閉じる
        Me.Close()

    End Sub


End Class
