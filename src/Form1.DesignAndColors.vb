' Handles the clock window's menu choices for placement, face display, dial design, hand motion,
' second hand, time erasing and colors, turning each click into writes to shared Form1 fields.
' Most groups act like radio groups: a Clr helper unchecks every item in the group, the clicked
' handler stores its constant or value, and then it checks itself. Theme handlers clear every
' color check and theme flag through ClrAllClockColor before applying a full nine-color palette.
' Any single color choice drops the current theme through ClrThemeClockColor. The custom theme
' reads named colors through clsXml from a settings file beside the executable, and it marks
' itself selected only when that load returns FILE_OK.
Imports System.IO
Imports System.Xml

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region " クロック配置のメニュークリック処理 "

    ''' --------------------------------------------------
    ''' <summary>
    '''     [右下隅指定] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdShowFixRightDown_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdShowFixRightDown.Click

        ' Any exception in this block goes to the Catch below. The Catch reports it and closes the
        ' form instead of continuing with a half-applied placement.
        Try
            'クロックを右下隅に移動する
            Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) + AnalogConst.SIZE_FIXED_SPACE
            ' Same calculation on the vertical axis. With a 1080-pixel screen and a 200-pixel-high
            ' form, Top is 880 plus SIZE_FIXED_SPACE.
            Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) + AnalogConst.SIZE_FIXED_SPACE

            '固定に設定する
            ShowFixFlg = True
            ' ShowFixFlg marks that a fixed position is active, and ShowFix records which corner.
            ' Both are written together so that readers of either field see the same choice. The
            ' own check is set after ClrShowFixCheck, because the clear helper would otherwise
            ' remove it.
            ShowFix = AnalogConst.SHOW_FIX_RIGHT_DOWN

            '他のチェックをクリアする
            ClrShowFixCheck()

            '自身にチェックをする
            cmdShowFixRightDown.Checked = True

        Catch ex As Exception
            ' The system error text is followed by the exception message on a new line.
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM & vbCrLf & ex.Message, _
                AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' MessageBox.Show blocks until the user dismisses it, so the form closes only after
            ' the message has been acknowledged.
            Me.Close()
        End Try
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [時計盤を表示する] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdShowFaceOn_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdShowFaceOn.Click

        '時計盤を表示する
        ShowClockFace = True

        ' This on/off pair is kept exclusive directly rather than through a clear helper. The
        ' chosen item is checked and its partner unchecked in the same handler.
        cmdShowFaceOn.Checked = True
        ' Without this line both face items could appear checked after switching from off to on.
        cmdShowFaceOff.Checked = False
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [時計盤を表示しない] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdShowFaceOff_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdShowFaceOff.Click

        '時計盤を表示しない
        ShowClockFace = False

        ' Mirror of the on handler: ShowClockFace is False and only the off item remains checked.
        cmdShowFaceOn.Checked = False
        ' Both assignments are needed because no helper resets this pair.
        cmdShowFaceOff.Checked = True
    End Sub

#End Region


#Region " クロックデザインのメニュークリック処理 "

    ''' --------------------------------------------------
    ''' <summary>
    '''     [基本] のチェックをすべてクリアする </summary>
    ''' --------------------------------------------------
    Private Sub ClrDesignInfoCheck()
        ' Unchecks all eight dial-design items. Each design handler calls this before storing its
        ' DESIGN_INFO constant in ClockDesignInfo and checking itself, which leaves only the
        ' clicked item checked. A new design item must be added to this list, or its check will
        ' survive another item's click.
        cmdDesignInfoDf.Checked = False
        cmdDesignInfoLn.Checked = False
        cmdDesignInfoOv.Checked = False
        cmdDesignInfoNum.Checked = False
        cmdDesignInfoCh.Checked = False
        cmdDesignInfoStar.Checked = False
        cmdDesignInfoNo.Checked = False
        ' The zodiac item is cleared here like the rest, even though its handler is declared after
        ' the star handler and before the none handler.
        cmdDesignInfoZod.Checked = False
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [標準] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdDesignInfoDf_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdDesignInfoDf.Click

        '全てのチェックをクリア
        ClrDesignInfoCheck()

        '標準に設定
        ClockDesignInfo = AnalogConst.DESIGN_INFO_DF

        '自身にチェックを入れる
        cmdDesignInfoDf.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [短針追尾] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdDesignInfoLn_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdDesignInfoLn.Click

        '全てのチェックをクリア
        ClrDesignInfoCheck()

        '短針追尾に設定
        ClockDesignInfo = AnalogConst.DESIGN_INFO_LN

        '自身にチェックを入れる
        cmdDesignInfoLn.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [短針覆目] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdDesignInfoOv_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdDesignInfoOv.Click

        '全てのチェックをクリア
        ClrDesignInfoCheck()

        '短針覆目に設定
        ClockDesignInfo = AnalogConst.DESIGN_INFO_OV

        '自身にチェックを入れる
        cmdDesignInfoOv.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [数字] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdDesignInfoNum_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdDesignInfoNum.Click

        '全てのチェックをクリア
        ClrDesignInfoCheck()

        '数字に設定
        ClockDesignInfo = AnalogConst.DESIGN_INFO_NUM

        '自身にチェックを入れる
        cmdDesignInfoNum.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [漢数字] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdDesignInfoCh_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdDesignInfoCh.Click

        '全てのチェックをクリア
        ClrDesignInfoCheck()

        '漢数字に設定
        ClockDesignInfo = AnalogConst.DESIGN_INFO_CH

        '自身にチェックを入れる
        cmdDesignInfoCh.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [星] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdDesignInfoStar_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdDesignInfoStar.Click

        '全てのチェックをクリア
        ClrDesignInfoCheck()

        '星に設定
        ClockDesignInfo = AnalogConst.DESIGN_INFO_STAR

        '自身にチェックを入れる
        cmdDesignInfoStar.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [十二星座] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdDesignInfoZod_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdDesignInfoZod.Click

        '全てのチェックをクリア
        ClrDesignInfoCheck()

        '十二星座に設定
        ClockDesignInfo = AnalogConst.DESIGN_INFO_ZOD

        '自身にチェックを入れる
        cmdDesignInfoZod.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [なし] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdDesignInfoNo_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdDesignInfoNo.Click

        '全てのチェックをクリア
        ClrDesignInfoCheck()

        'なしに設定
        ClockDesignInfo = AnalogConst.DESIGN_INFO_NO

        '自身にチェックを入れる
        cmdDesignInfoNo.Checked = True
    End Sub


    ''' --------------------------------------------------
    ''' <summary>
    '''     [時針] のチェックをすべてクリアする </summary>
    ''' --------------------------------------------------
    Private Sub ClrDesignHandMotionHCheck()
        ' The hour-hand motion group has two items, smooth analog and digital style. Clearing both
        ' before checking one keeps them exclusive.
        cmdDesignHandMotionHFullA.Checked = False
        ' Only the menu state is reset here. ClockDesignHandMotionH changes only inside the two
        ' click handlers.
        cmdDesignHandMotionHDig.Checked = False
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [普通に滑らかに動く] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdDesignHandMotionHFullA_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdDesignHandMotionHFullA.Click

        '全てのチェックをクリア
        ClrDesignHandMotionHCheck()

        '普通に滑らかに動くを設定
        ClockDesignHandMotionH = AnalogConst.DESIGN_HAND_MOTION_H_AN

        '自身にチェックを入れる
        cmdDesignHandMotionHFullA.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [デジタル風] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdDesignHandMotionHDig_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdDesignHandMotionHDig.Click

        ' The warning dialog uses OKCancel with Button2 as the default, so pressing Enter chooses
        ' Cancel. Only an explicit OK applies the digital-style hour hand. On Cancel neither
        ' ClockDesignHandMotionH nor any check changes, so the previous hour-hand selection stays
        ' checked.
        Dim dlgrst As DialogResult = _
            MessageBox.Show(AnalogConst.MSG_MESSAGE_HOURHAND_DIGITAL, _
            AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

        'OKを選択したのならば処理する
        If dlgrst = Windows.Forms.DialogResult.OK Then

            '全てのチェックをクリア
            ClrDesignHandMotionHCheck()

            'デジタル風に設定
            ClockDesignHandMotionH = AnalogConst.DESIGN_HAND_MOTION_H_DI

            '自身にチェックを入れる
            cmdDesignHandMotionHDig.Checked = True
        End If
    End Sub


    ''' --------------------------------------------------
    ''' <summary>
    '''     [分針] のチェックをすべてクリアする </summary>
    ''' --------------------------------------------------
    Private Sub ClrDesignHandMotionMCheck()
        ' Minute-hand counterpart of the hour group. Unlike the hour-hand digital item, the
        ' minute-hand digital item applies immediately without a confirmation dialog.
        cmdDesignHandMotionMFullA.Checked = False
        ' The minute group is independent of the hour group, so for example the hour hand can be
        ' digital while the minute hand moves smoothly.
        cmdDesignHandMotionMDig.Checked = False
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [普通に滑らかに動く] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdDesignHandMotionMFullA_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdDesignHandMotionMFullA.Click

        '全てのチェックをクリア
        ClrDesignHandMotionMCheck()

        '普通に滑らかに動くを設定
        ClockDesignHandMotionM = AnalogConst.DESIGN_HAND_MOTION_M_AN

        '自身にチェックを入れる
        cmdDesignHandMotionMFullA.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [デジタル] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdDesignHandMotionMDig_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdDesignHandMotionMDig.Click

        '全てのチェックをクリア
        ClrDesignHandMotionMCheck()

        'デジタルに設定
        ClockDesignHandMotionM = AnalogConst.DESIGN_HAND_MOTION_M_DI

        '自身にチェックを入れる
        cmdDesignHandMotionMDig.Checked = True
    End Sub


    ''' --------------------------------------------------
    ''' <summary>
    '''     [秒針] のチェックをすべてクリアする </summary>
    ''' --------------------------------------------------
    Private Sub ClrDesignSecondCheck()
        ' The second-hand group maps its standard item to DESIGN_SECOND_ON and its none item to
        ' DESIGN_SECOND_OFF, both stored in ClockDesignSecond.
        cmdDesignSecondDf.Checked = False
        ' As in the other design groups, the handlers clear first and check themselves last.
        cmdDesignSecondNo.Checked = False
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [標準] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdDesignSecondDf_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdDesignSecondDf.Click

        '全てのチェックをクリア
        ClrDesignSecondCheck()

        '標準に設定
        ClockDesignSecond = AnalogConst.DESIGN_SECOND_ON

        '自身にチェックを入れる
        cmdDesignSecondDf.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [なし] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdDesignSecondNo_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdDesignSecondNo.Click

        '全てのチェックをクリア
        ClrDesignSecondCheck()

        'なしに設定
        ClockDesignSecond = AnalogConst.DESIGN_SECOND_OFF

        '自身にチェックを入れる
        cmdDesignSecondNo.Checked = True
    End Sub


#End Region


#Region " ツール/時刻削除のメニュークリック処理 "

    ''' --------------------------------------------------
    ''' <summary>
    '''     [時刻削除] のチェックをすべてクリアする </summary>
    ''' --------------------------------------------------
    Private Sub ClrMomentDelCheck()

        ' Unchecks the four erase-mode items, which the mode handlers call before checking
        ' themselves. The double-click and control-move toggles and the delay submenu are not
        ' touched here. The mode handlers only enable or disable those items.
        cmdMomentDelInTask.Checked = False
        cmdMomentDelOn.Checked = False
        cmdMomentDelAni.Checked = False
        cmdMomentDelOff.Checked = False
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [タスクトレイに格納] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelInTask_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelInTask.Click

        '全てのチェックをクリア
        ClrMomentDelCheck()

        '自身にチェックを入れる
        cmdMomentDelInTask.Checked = True

        ' MomentErase holds the chosen mode constant. Within this file it is only written, never
        ' read.
        MomentErase = AnalogConst.MOMENT_ERASE_TASK

        ' In task-tray mode both triggers stay usable, but cmdMomentDelTime is disabled so its
        ' delay choices cannot be changed in this mode. Only Enabled changes here; the triggers'
        ' Checked states and their flags keep their previous values.
        cmdMomentDelDbl.Enabled = True
        cmdMomentDelCtrl.Enabled = True
        cmdMomentDelTime.Enabled = False
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [時刻を即時に削除] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelOn_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelOn.Click

        '全てのチェックをクリア
        ClrMomentDelCheck()

        '自身にチェックを入れる
        cmdMomentDelOn.Checked = True

        ' Immediate erase mode.
        MomentErase = AnalogConst.MOMENT_ERASE_ON

        ' Immediate erase enables all three items: the double-click trigger, the control-move
        ' trigger and the delay submenu.
        cmdMomentDelDbl.Enabled = True
        cmdMomentDelCtrl.Enabled = True
        cmdMomentDelTime.Enabled = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [時刻をアニメーションで削除] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelAni_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelAni.Click

        '全てのチェックをクリア
        ClrMomentDelCheck()

        '自身にチェックを入れる
        cmdMomentDelAni.Checked = True

        ' Animated erase mode stores MOMENT_ERASE_ANI.
        MomentErase = AnalogConst.MOMENT_ERASE_ANI

        ' Enablement is the same as for immediate erase, so the triggers and delays are available
        ' for both erase styles.
        cmdMomentDelDbl.Enabled = True
        cmdMomentDelCtrl.Enabled = True
        cmdMomentDelTime.Enabled = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [時刻を削除しない] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelOff_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelOff.Click

        '全てのチェックをクリア
        ClrMomentDelCheck()

        '自身にチェックを入れる
        cmdMomentDelOff.Checked = True

        ' Erasing switched off.
        MomentErase = AnalogConst.MOMENT_ERASE_OFF

        ' With erasing off all three items are disabled. Their Checked states and the
        ' MomentEraseDoubleClick and MomentEraseCtrlMove flags are left as they were. Switching
        ' back to another mode therefore shows the earlier trigger choices again.
        cmdMomentDelDbl.Enabled = False
        cmdMomentDelCtrl.Enabled = False
        cmdMomentDelTime.Enabled = False
    End Sub


    ''' --------------------------------------------------
    ''' <summary>
    '''     [ダブルクリック] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelDbl_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelDbl.Click

        ' Plain toggle: the handler flips Checked itself and stores the new state in
        ' MomentEraseDoubleClick. After each click the flag and the menu check hold the same
        ' value.
        If (cmdMomentDelDbl.Checked) Then
            ' Was checked: uncheck and turn the double-click trigger off.
            cmdMomentDelDbl.Checked = False
            MomentEraseDoubleClick = False
        Else
            ' Was unchecked: check and turn the double-click trigger on.
            cmdMomentDelDbl.Checked = True
            MomentEraseDoubleClick = True
        End If
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [コントロール移動] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelCtrl_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelCtrl.Click

        ' Same toggle pattern for the control-move trigger, kept in its own flag
        ' MomentEraseCtrlMove. The two triggers are independent, so both, either or neither can be
        ' on at once.
        If (cmdMomentDelCtrl.Checked) Then
            cmdMomentDelCtrl.Checked = False
            MomentEraseCtrlMove = False
        Else
            cmdMomentDelCtrl.Checked = True
            MomentEraseCtrlMove = True
        End If
    End Sub


    ''' --------------------------------------------------
    ''' <summary>
    '''     [ダブルクリック]-[時間] のチェックをすべてクリアする </summary>
    ''' --------------------------------------------------
    Private Sub ClrMomentDelTimeDblCheck()

        ' Seven delay items for the double-click trigger, labelled 1, 3, 5, 7, 10, 30 and 60
        ' seconds. A new delay item needs its own handler and an entry here, or two delays could
        ' show as checked.
        cmdMomentDelTimeDbl01.Checked = False
        cmdMomentDelTimeDbl03.Checked = False
        cmdMomentDelTimeDbl05.Checked = False
        cmdMomentDelTimeDbl07.Checked = False
        cmdMomentDelTimeDbl10.Checked = False
        cmdMomentDelTimeDbl30.Checked = False
        cmdMomentDelTimeDbl60.Checked = False
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ダブルクリック]-[１秒後] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelTimeDbl01_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelTimeDbl01.Click

        ' 1000 matches the one-second label, so MomentEraseTimeDoubleClick is held in
        ' milliseconds. In these delay handlers the value is stored before the checks are cleared,
        ' unlike the design groups. The order has no effect because the clear helper only touches
        ' menu items.
        MomentEraseTimeDoubleClick = 1000

        '全てのチェックをクリア
        ClrMomentDelTimeDblCheck()

        '自身にチェックを入れる
        cmdMomentDelTimeDbl01.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ダブルクリック]-[３秒後] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelTimeDbl03_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelTimeDbl03.Click

        ' 3 seconds × 1000 = 3000 milliseconds.
        MomentEraseTimeDoubleClick = 3000

        '全てのチェックをクリア
        ClrMomentDelTimeDblCheck()

        '自身にチェックを入れる
        cmdMomentDelTimeDbl03.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ダブルクリック]-[５秒後] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelTimeDbl05_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelTimeDbl05.Click

        ' 5 seconds × 1000 = 5000 milliseconds.
        MomentEraseTimeDoubleClick = 5000

        '全てのチェックをクリア
        ClrMomentDelTimeDblCheck()

        '自身にチェックを入れる
        cmdMomentDelTimeDbl05.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ダブルクリック]-[７秒後] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelTimeDbl07_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelTimeDbl07.Click

        ' 7 seconds × 1000 = 7000 milliseconds.
        MomentEraseTimeDoubleClick = 7000

        '全てのチェックをクリア
        ClrMomentDelTimeDblCheck()

        '自身にチェックを入れる
        cmdMomentDelTimeDbl07.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ダブルクリック]-[１０秒後] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelTimeDbl10_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelTimeDbl10.Click

        ' 10 seconds × 1000 = 10000 milliseconds.
        MomentEraseTimeDoubleClick = 10000

        '全てのチェックをクリア
        ClrMomentDelTimeDblCheck()

        '自身にチェックを入れる
        cmdMomentDelTimeDbl10.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ダブルクリック]-[３０秒後] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelTimeDbl30_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelTimeDbl30.Click

        ' 30 seconds × 1000 = 30000 milliseconds.
        MomentEraseTimeDoubleClick = 30000

        '全てのチェックをクリア
        ClrMomentDelTimeDblCheck()

        '自身にチェックを入れる
        cmdMomentDelTimeDbl30.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ダブルクリック]-[６０秒後] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelTimeDbl60_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelTimeDbl60.Click

        ' 60 seconds × 1000 = 60000 milliseconds, the longest delay offered for the double-click
        ' trigger.
        MomentEraseTimeDoubleClick = 60000

        '全てのチェックをクリア
        ClrMomentDelTimeDblCheck()

        '自身にチェックを入れる
        cmdMomentDelTimeDbl60.Checked = True
    End Sub


    ''' --------------------------------------------------
    ''' <summary>
    '''     [コントロール移動]-[時間] のチェックをすべてクリアする </summary>
    ''' --------------------------------------------------
    Private Sub ClrMomentDelTimeCtrlCheck()

        ' The same seven delays for the control-move trigger, kept in a separate field and a
        ' separate check group. Each trigger can therefore wait a different time; for example
        ' double-click at 3000 while control-move is at 60000.
        cmdMomentDelTimeCtrl01.Checked = False
        cmdMomentDelTimeCtrl03.Checked = False
        cmdMomentDelTimeCtrl05.Checked = False
        cmdMomentDelTimeCtrl07.Checked = False
        cmdMomentDelTimeCtrl10.Checked = False
        cmdMomentDelTimeCtrl30.Checked = False
        ' The 60-second item is the last of the seven control-move delays cleared here.
        cmdMomentDelTimeCtrl60.Checked = False
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [コントロール移動]-[１秒後] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelTimeCtrl01_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelTimeCtrl01.Click

        ' 1 second for the control-move trigger, stored as 1000 milliseconds in
        ' MomentEraseTimeCtrlMove, the same unit as the double-click delays.
        MomentEraseTimeCtrlMove = 1000

        '全てのチェックをクリア
        ClrMomentDelTimeCtrlCheck()

        '自身にチェックを入れる
        cmdMomentDelTimeCtrl01.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [コントロール移動]-[３秒後] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelTimeCtrl03_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelTimeCtrl03.Click

        ' 3 seconds = 3000 milliseconds.
        MomentEraseTimeCtrlMove = 3000

        '全てのチェックをクリア
        ClrMomentDelTimeCtrlCheck()

        '自身にチェックを入れる
        cmdMomentDelTimeCtrl03.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [コントロール移動]-[５秒後] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelTimeCtrl05_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelTimeCtrl05.Click

        ' 5 seconds = 5000 milliseconds.
        MomentEraseTimeCtrlMove = 5000

        '全てのチェックをクリア
        ClrMomentDelTimeCtrlCheck()

        '自身にチェックを入れる
        cmdMomentDelTimeCtrl05.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [コントロール移動]-[７秒後] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelTimeCtrl07_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelTimeCtrl07.Click

        ' 7 seconds = 7000 milliseconds.
        MomentEraseTimeCtrlMove = 7000

        '全てのチェックをクリア
        ClrMomentDelTimeCtrlCheck()

        '自身にチェックを入れる
        cmdMomentDelTimeCtrl07.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [コントロール移動]-[１０秒後] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelTimeCtrl10_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelTimeCtrl10.Click

        ' 10 seconds = 10000 milliseconds.
        MomentEraseTimeCtrlMove = 10000

        '全てのチェックをクリア
        ClrMomentDelTimeCtrlCheck()

        '自身にチェックを入れる
        cmdMomentDelTimeCtrl10.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [コントロール移動]-[３０秒後] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelTimeCtrl30_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelTimeCtrl30.Click

        ' 30 seconds = 30000 milliseconds.
        MomentEraseTimeCtrlMove = 30000

        '全てのチェックをクリア
        ClrMomentDelTimeCtrlCheck()

        '自身にチェックを入れる
        cmdMomentDelTimeCtrl30.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [コントロール移動]-[６０秒後] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdMomentDelTimeCtrl60_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdMomentDelTimeCtrl60.Click

        ' 60 seconds = 60000 milliseconds, the longest control-move delay.
        MomentEraseTimeCtrlMove = 60000

        '全てのチェックをクリア
        ClrMomentDelTimeCtrlCheck()

        '自身にチェックを入れる
        cmdMomentDelTimeCtrl60.Checked = True
    End Sub

#End Region


#Region " クロック色変更のメニュークリック処理 "

    ''' --------------------------------------------------
    ''' <summary>
    '''     すべてのチェックをクリアする </summary>
    ''' --------------------------------------------------
    Private Sub ClrAllClockColor()

        ' The theme group is reset first, which also sets every theme flag to False. Each theme
        ' handler relies on this before setting its own flag to True.
        ClrThemeClockColor()        'クロックテーマ色のチェックをクリアする
        ' The clock-color group is cleared because a theme replaces clrClock.
        ClrColorClockCheck()        'クロック色のチェックをクリアする
        ' The background group is cleared because a theme replaces clrClockBack.
        ClrColorBackCheck()         '背景色のチェックをクリアする
        ' The background-edge group is cleared because a theme replaces clrClockClrBack.
        ClrColorBackOutCheck()      '背景縁色のチェックをクリアする
        ' The time-info text group is cleared because a theme replaces clrTimeInfoOther.
        ClrColorInfoCheck()         '時刻情報/その他 の文字色のチェックをクリアする

        ' The hand groups are cleared as well. After a theme click no single-color item in any
        ' group stays checked, even when the theme's color equals one of them.
        ClrColorHourOutCheck()      '時針縁色のチェックをクリアする
        ClrColorHourInCheck()       '時針色のチェックをクリアする
        ClrColorMinuteOutCheck()    '分針縁色のチェックをクリアする
        ClrColorMinuteInCheck()     '分針色のチェックをクリアする
        ' The second-hand group is cleared last because a theme also replaces clrSecond.
        ClrColorSecondCheck()       '秒針色のチェックをクリアする
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     すべてのクロックテーマ色のチェックをクリアする </summary>
    ''' --------------------------------------------------
    Private Sub ClrThemeClockColor()
        ' Each of the eight themes has both a menu check and a Boolean flag, and this helper
        ' resets them in pairs. Single-color handlers call it so that once any one color is
        ' changed, no theme is reported as selected.
        cmdColorDefault.Checked = False
        ' The flags are cleared along with the checks, so code that reads ClockColor flags sees
        ' the same state as the menu.
        ClockColorDefault = False
        cmdColorBkDiamond.Checked = False
        ClockColorBkDiamond = False
        cmdColorMtCrystal.Checked = False
        ClockColorMtCrystal = False
        cmdColorDeepForest.Checked = False
        ClockColorDeepForest = False
        cmdColorClassicYellow.Checked = False
        ClockColorClassicYellow = False
        cmdColorOceanBlue.Checked = False
        ClockColorOceanBlue = False
        cmdColorSweetPink.Checked = False
        ClockColorSweetPink = False
        cmdColorCustom.Checked = False
        ' The custom theme is included, so any single color change also unmarks a loaded custom
        ' palette.
        ClockColorCustom = False
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [テーマ色] [初期設定] の色設定処理を行う </summary>
    ''' --------------------------------------------------
    Private Sub setDefaultColor()
        'クロック色
        clrClock = Color.DarkOrange

        '背景色
        clrClockBack = Color.LightSkyBlue

        '背景縁色
        clrClockClrBack = Color.White

        '以下[時刻情報/その他]
        clrTimeInfoOther = Color.LimeGreen

        '時針
        clrHour = Color.MidnightBlue
        ' Every preset setter assigns all nine color fields, so applying a theme fully replaces
        ' the previous palette. In the default palette the hour-hand edge reuses the clock color,
        ' DarkOrange.
        clrHourOut = Color.DarkOrange

        '分針
        clrMinute = Color.MidnightBlue
        ' In this palette and in every other preset in this file, the hour and minute hands share
        ' the same fill and edge colors.
        clrMinuteOut = Color.DarkOrange

        '秒針
        clrSecond = Color.Red
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [テーマ色] [Bk Diamond] の色設定処理を行う </summary>
    ''' --------------------------------------------------
    Private Sub setBkDiamondColor()
        'クロック色
        clrClock = Color.Black

        '背景色
        clrClockBack = Color.Black

        '背景縁色
        clrClockClrBack = Color.White

        '以下[時刻情報/その他]
        clrTimeInfoOther = Color.Black

        '時針
        clrHour = Color.Black
        ' Bk Diamond gives the clock, background, info text and hand fills the color black. The
        ' hand edges and the second hand are white, and so is the background edge.
        clrHourOut = Color.White

        '分針
        clrMinute = Color.Black
        ' The minute-hand edge is white like the hour-hand edge.
        clrMinuteOut = Color.White

        '秒針
        clrSecond = Color.White
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [テーマ色] [Mt Crystal] の色設定処理を行う </summary>
    ''' --------------------------------------------------
    Private Sub setMtCrystalColor()
        'クロック色
        clrClock = Color.Silver

        '背景色
        clrClockBack = Color.Gainsboro

        '背景縁色
        clrClockClrBack = Color.White

        '以下[時刻情報/その他]
        clrTimeInfoOther = Color.Silver

        '時針
        clrHour = Color.Silver
        ' Mt Crystal uses silver hand fills with black edges and a black second hand, over a
        ' Gainsboro background.
        clrHourOut = Color.Black

        '分針
        clrMinute = Color.Silver
        ' The minute-hand edge is black like the hour-hand edge.
        clrMinuteOut = Color.Black

        '秒針
        clrSecond = Color.Black
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [テーマ色] [Deep Forest] の色設定処理を行う </summary>
    ''' --------------------------------------------------
    Private Sub setDeepForestColor()
        'クロック色
        clrClock = Color.SeaGreen

        '背景色
        clrClockBack = Color.ForestGreen

        '背景縁色
        clrClockClrBack = Color.White

        '以下[時刻情報/その他]
        clrTimeInfoOther = Color.SeaGreen

        '時針
        clrHour = Color.ForestGreen
        ' Deep Forest uses ForestGreen hand fills with PaleGreen edges and a GreenYellow second
        ' hand.
        clrHourOut = Color.PaleGreen

        '分針
        clrMinute = Color.ForestGreen
        ' The minute-hand edge is PaleGreen like the hour-hand edge.
        clrMinuteOut = Color.PaleGreen

        '秒針
        clrSecond = Color.GreenYellow
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [テーマ色] [Classic Yellow] の色設定処理を行う </summary>
    ''' --------------------------------------------------
    Private Sub setClassicYellowColor()
        'クロック色
        clrClock = Color.Gold

        '背景色
        clrClockBack = Color.YellowGreen

        '背景縁色
        clrClockClrBack = Color.White

        '以下[時刻情報/その他]
        clrTimeInfoOther = Color.Gold

        '時針
        clrHour = Color.YellowGreen
        ' Classic Yellow uses YellowGreen hand fills with yellow edges, and the second hand is
        ' yellow as well.
        clrHourOut = Color.Yellow

        '分針
        clrMinute = Color.YellowGreen
        ' The minute-hand edge is yellow like the hour-hand edge.
        clrMinuteOut = Color.Yellow

        '秒針
        clrSecond = Color.Yellow
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [テーマ色] [Ocean Blue] の色設定処理を行う </summary>
    ''' --------------------------------------------------
    Private Sub setOceanBlueColor()
        'クロック色
        clrClock = Color.DeepSkyBlue

        '背景縁色
        clrClockClrBack = Color.White

        '背景色
        clrClockBack = Color.LightBlue

        '以下[時刻情報/その他]
        clrTimeInfoOther = Color.DeepSkyBlue

        '時針
        clrHour = Color.Aqua
        ' Ocean Blue assigns the background edge before the background, unlike the other setters.
        ' These are independent field writes, so the order has no effect.
        clrHourOut = Color.DodgerBlue

        '分針
        clrMinute = Color.Aqua
        ' The minute-hand edge is DodgerBlue like the hour-hand edge.
        clrMinuteOut = Color.DodgerBlue

        '秒針
        clrSecond = Color.RoyalBlue
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [テーマ色] [Sweet Pink] の色設定処理を行う </summary>
    ''' --------------------------------------------------
    Private Sub setSweetPinkColor()
        'クロック色
        clrClock = Color.HotPink

        '背景色
        clrClockBack = Color.Pink

        '背景縁色
        clrClockClrBack = Color.White

        '以下[時刻情報/その他]
        clrTimeInfoOther = Color.HotPink

        '時針
        clrHour = Color.LightPink
        ' Sweet Pink uses LightPink hand fills with DeepPink edges and a DeepPink second hand.
        clrHourOut = Color.DeepPink

        '分針
        clrMinute = Color.LightPink
        ' The minute-hand edge is DeepPink like the hour-hand edge.
        clrMinuteOut = Color.DeepPink

        '秒針
        clrSecond = Color.DeepPink
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     オリジナルテーマ色設定のファイルを読み込む </summary>
    ''' <returns>
    '''     Integer - 0:正常 / 1:設定ファイルなし / -1:エラー </returns>
    ''' --------------------------------------------------
    Private Function LoadColorXMLFile() As Integer

        ' The result starts as FILE_ERROR, so a path that ends without an explicit assignment
        ' still reports an error.
        LoadColorXMLFile = AnalogConst.FILE_ERROR

        ' Exceptions from the path lookup, the settings class or the color reads are caught below
        ' and returned as FILE_ERROR instead of propagating. No message is shown here;
        ' setCustomColor decides what to tell the user.
        Try
            'XMLファイル操作クラスのインスタンス生成
            Dim xcnf As New clsXml()

            '[現在実行中のアセンブリ]の情報を取得する
            Dim asm As System.Reflection.Assembly = _
                System.Reflection.Assembly.GetExecutingAssembly()

            '[現在実行中のアセンブリ]のフルパスを取得
            Dim exedir As String = System.IO.Path.GetDirectoryName(asm.Location)

            ' GetDirectoryName gives the folder without a trailing separator, and the name is
            ' appended by plain concatenation. FILE_COLOR_SETTING_NAME must therefore begin with a
            ' separator for the path to land inside the executable's folder.
            Dim setFileName As String = exedir & AnalogConst.FILE_COLOR_SETTING_NAME
            ' Only the file's existence is tested at this point. The read is done by
            ' GetColorSettingFile, which takes no path argument. A missing file returns
            ' FILE_NOTHING without touching any color field.
            If System.IO.File.Exists(setFileName) Then
                'ファイルが存在すれば、色設定を読み込む
                Dim clrCnf As clsColorSetting = xcnf.GetColorSettingFile()

                '読込成功

                With clrCnf
                    'クロック色
                    clrClock = Color.FromName(.ClockColor)

                    '背景色
                    clrClockBack = Color.FromName(.ClockBackColor)

                    '背景縁色
                    clrClockClrBack = Color.FromName(.ClockBackClrColor)

                    '時刻情報/その他の文字色
                    clrTimeInfoOther = Color.FromName(.TimeInfoColor)

                    '時針色
                    clrHour = Color.FromName(.HourColor)

                    '時針縁色
                    clrHourOut = Color.FromName(.HourOutColor)

                    '分針色
                    clrMinute = Color.FromName(.MinuteColor)

                    '分針縁色
                    clrMinuteOut = Color.FromName(.MinuteOutColor)

                    '秒針色
                    clrSecond = Color.FromName(.SecondColor)
                End With

                ' Success is reported only after all nine fields are assigned. Color.FromName does
                ' not throw for an unrecognized name, so a misspelled entry produces a color that
                ' is not a known color, not FILE_ERROR.
                LoadColorXMLFile = AnalogConst.FILE_OK
            Else
                '読込失敗（ファイルなし）
                LoadColorXMLFile = AnalogConst.FILE_NOTHING
            End If

        Catch ex As Exception
            ' The Catch sets FILE_ERROR explicitly, matching the initial value.
            LoadColorXMLFile = AnalogConst.FILE_ERROR
        End Try

    End Function

    ''' --------------------------------------------------
    ''' <summary>
    '''     オリジナルテーマ色の設定を行う </summary>
    ''' <returns>
    '''     Integer - 0:正常 / 1:色設定ファイルなし / -1:エラー </returns>
    ''' --------------------------------------------------
    Private Function setCustomColor() As Integer

        ' This is the result if the Try block fails before LoadColorXMLFile returns a value.
        setCustomColor = AnalogConst.FILE_ERROR

        ' Exceptions inside LoadColorXMLFile are already caught there. This Try covers failures in
        ' the rest of this method.
        Try
            'オリジナルテーマ色設定のファイルを読み込んで設定する
            setCustomColor = LoadColorXMLFile()

            ' The load result goes back to the caller unchanged in every branch. The Select only
            ' decides which message, if any, to show.
            Select Case setCustomColor
                ' A missing file counts as a warning, not an error. The user is told, and
                ' FILE_NOTHING returns to cmdColorCustom_Click, which then leaves all menu checks
                ' as they were.
                Case AnalogConst.FILE_NOTHING   '色設定ファイルなし，処理中断

                    ' Uses the warning icon with a single OK button.
                    MessageBox.Show(AnalogConst.MSG_MESSAGE_COLOR_XML_NOTHING, _
                        AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    ' Exit Function returns the value already stored in setCustomColor, here
                    ' FILE_NOTHING.
                    Exit Function
                ' A read failure uses the error icon instead of the warning icon.
                Case AnalogConst.FILE_ERROR     'エラー発生

                    ' Separate message text from the missing-file case, so the user can tell a bad
                    ' file from an absent one.
                    MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_COLOR_XML_READ, _
                        AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    ' Returns FILE_ERROR, which makes cmdColorCustom_Click leave without changing
                    ' any check.
                    Exit Function
                ' FILE_OK, and any other value, falls through without a message and is returned as
                ' is.
                Case Else       '0:正常作成済
                              '継続

            End Select

        Catch ex As Exception
            ' An unexpected exception here is treated as fatal for the form. The message includes
            ' the exception text, and the form closes after the user dismisses it.
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM & vbCrLf & ex.Message, _
                AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The function still returns the last value assigned to setCustomColor after Close.
            Me.Close()
        End Try
    End Function

    ''' --------------------------------------------------
    ''' <summary>
    '''     [初期設定] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorDefault_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorDefault.Click

        'すべてのチェックをクリア
        ClrAllClockColor()

        '[初期設定] の色に設定
        setDefaultColor()

        '自身にチェックを入れる
        cmdColorDefault.Checked = True

        ' The flag is set after ClrAllClockColor, which resets every theme flag. Setting it
        ' earlier would be undone.
        ClockColorDefault = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [Bk Diamond] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBkDiamond_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBkDiamond.Click

        'すべてのチェックをクリア
        ClrAllClockColor()

        '[Bk Diamond] の色に設定
        setBkDiamondColor()

        '自身にチェックを入れる
        cmdColorBkDiamond.Checked = True

        ' After this line ClockColorBkDiamond is True and every other theme flag is False. After
        ' any preset theme click, only that theme's flag is True.
        ClockColorBkDiamond = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [Mt Crystal] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorMtCrystal_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorMtCrystal.Click

        'すべてのチェックをクリア
        ClrAllClockColor()

        '[Mt Crystal] の色に設定
        setMtCrystalColor()

        '自身にチェックを入れる
        cmdColorMtCrystal.Checked = True

        ' Same ordering rule: clear everything, apply the palette, check the item, then set the
        ' flag.
        ClockColorMtCrystal = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [Deep Forest] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorDeepForest_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorDeepForest.Click

        'すべてのチェックをクリア
        ClrAllClockColor()

        '[Deep Forest] の色に設定
        setDeepForestColor()

        '自身にチェックを入れる
        cmdColorDeepForest.Checked = True

        ' Deep Forest becomes the only theme flag set.
        ClockColorDeepForest = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [Classic Yellow] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorClassicYellow_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorClassicYellow.Click

        'すべてのチェックをクリア
        ClrAllClockColor()

        '[Classic Yellow] の色に設定
        setClassicYellowColor()

        '自身にチェックを入れる
        cmdColorClassicYellow.Checked = True

        ' Classic Yellow becomes the only theme flag set.
        ClockColorClassicYellow = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [Ocean Blue] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorOceanBlue_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorOceanBlue.Click

        'すべてのチェックをクリア
        ClrAllClockColor()

        '[Ocean Blue] の色に設定
        setOceanBlueColor()

        '自身にチェックを入れる
        cmdColorOceanBlue.Checked = True

        ' Ocean Blue becomes the only theme flag set.
        ClockColorOceanBlue = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [Sweet Pink] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorSweetPink_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorSweetPink.Click

        'すべてのチェックをクリア
        ClrAllClockColor()

        '[Sweet Pink] の色に設定
        setSweetPinkColor()

        '自身にチェックを入れる
        cmdColorSweetPink.Checked = True

        ' Sweet Pink becomes the only theme flag set.
        ClockColorSweetPink = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [オリジナル] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorCustom_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorCustom.Click

        ' Custom colors are loaded before any check is cleared. If the file is missing or
        ' unreadable, the handler returns early and the previous theme and color checks remain.
        ' There is no palette setter for this theme; LoadColorXMLFile writes the nine color fields
        ' itself during this call.
        If setCustomColor() <> AnalogConst.FILE_OK Then
            ' On early exit, ClockColorCustom and the custom menu check are not set.
            Exit Sub
        End If

        'すべてのチェックをクリア
        ClrAllClockColor()

        '自身にチェックを入れる
        cmdColorCustom.Checked = True

        ' Unlike the preset handlers, the palette here was applied before ClrAllClockColor. This
        ' still works because the clear helpers touch only checks and theme flags, never the color
        ' fields.
        ClockColorCustom = True
    End Sub


    ''' --------------------------------------------------
    ''' <summary>
    '''     クロック色のチェックをすべてクリアする </summary>
    ''' --------------------------------------------------
    Private Sub ClrColorClockCheck()
        ' Nine clock-color items. Each single-color handler first sets clrClock, then drops any
        ' theme through ClrThemeClockColor, clears this group and checks itself. Other color
        ' groups keep their checks.
        cmdColorClockWh.Checked = False
        cmdColorClockBl.Checked = False
        cmdColorClockOr.Checked = False
        cmdColorClockSl.Checked = False
        cmdColorClockGo.Checked = False
        cmdColorClockWo.Checked = False
        cmdColorClockSk.Checked = False
        cmdColorClockGr.Checked = False
        ' Handlers map Wh to White, Bl to Black, Sl to Silver, Go to Gold, Wo to BurlyWood, Or to
        ' DarkOrange, Sk to LightSkyBlue, Gr to LightGreen and Pi to LightPink.
        cmdColorClockPi.Checked = False
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [白] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorClockWh_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorClockWh.Click

        'クロック色
        clrClock = Color.White

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorClockCheck()

        '自身にチェックを入れる
        cmdColorClockWh.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [黒] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorClockBl_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorClockBl.Click

        'クロック色
        clrClock = Color.Black

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorClockCheck()

        '自身にチェックを入れる
        cmdColorClockBl.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [銀] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorClockSl_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorClockSl.Click

        'クロック色
        clrClock = Color.Silver

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorClockCheck()

        '自身にチェックを入れる
        cmdColorClockSl.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ゴールド] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorClockGo_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorClockGo.Click

        'クロック色
        clrClock = Color.Gold

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorClockCheck()

        '自身にチェックを入れる
        cmdColorClockGo.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ウッド] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorClockWo_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorClockWo.Click

        'クロック色
        clrClock = Color.BurlyWood

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorClockCheck()

        '自身にチェックを入れる
        cmdColorClockWo.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [オレンジ] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorClockOr_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorClockOr.Click

        'クロック色
        clrClock = Color.DarkOrange

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorClockCheck()

        '自身にチェックを入れる
        cmdColorClockOr.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [空色] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorClockSk_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorClockSk.Click

        'クロック色
        clrClock = Color.LightSkyBlue

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorClockCheck()

        '自身にチェックを入れる
        cmdColorClockSk.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [緑] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorClockGr_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorClockGr.Click

        'クロック色
        clrClock = Color.LightGreen

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorClockCheck()

        '自身にチェックを入れる
        cmdColorClockGr.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ピンク] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorClockPi_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorClockPi.Click

        'クロック色
        clrClock = Color.LightPink

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorClockCheck()

        '自身にチェックを入れる
        cmdColorClockPi.Checked = True
    End Sub


    ''' --------------------------------------------------
    ''' <summary>
    '''     背景色のチェックをすべてクリアする </summary>
    ''' --------------------------------------------------
    Private Sub ClrColorBackCheck()
        ' Nine background items. Each background handler writes clrClockBack, drops any theme
        ' selection, clears this group and checks itself. Choosing a background color leaves the
        ' clock, edge and hand checks untouched.
        cmdColorBackWh.Checked = False
        cmdColorBackBl.Checked = False
        cmdColorBackSl.Checked = False
        cmdColorBackGo.Checked = False
        cmdColorBackWo.Checked = False
        cmdColorBackOr.Checked = False
        cmdColorBackSk.Checked = False
        cmdColorBackGr.Checked = False
        ' The background group uses the same color mapping as the clock group, except that Pi maps
        ' to Pink here instead of LightPink.
        cmdColorBackPi.Checked = False
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [白] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackWh_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackWh.Click

        '背景色
        clrClockBack = Color.White

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackCheck()

        '自身にチェックを入れる
        cmdColorBackWh.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [黒] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackBl_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackBl.Click

        '背景色
        clrClockBack = Color.Black

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackCheck()

        '自身にチェックを入れる
        cmdColorBackBl.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [銀] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackSl_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackSl.Click

        '背景色
        clrClockBack = Color.Silver

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackCheck()

        '自身にチェックを入れる
        cmdColorBackSl.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ゴールド] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackGo_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackGo.Click

        '背景色
        clrClockBack = Color.Gold

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackCheck()

        '自身にチェックを入れる
        cmdColorBackGo.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ウッド] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackWo_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackWo.Click

        '背景色
        clrClockBack = Color.BurlyWood

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackCheck()

        '自身にチェックを入れる
        cmdColorBackWo.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [オレンジ] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackOr_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackOr.Click

        '背景色
        clrClockBack = Color.DarkOrange

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackCheck()

        '自身にチェックを入れる
        cmdColorBackOr.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [空色] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackSk_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackSk.Click

        '背景色
        clrClockBack = Color.LightSkyBlue

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackCheck()

        '自身にチェックを入れる
        cmdColorBackSk.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [緑] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackGr_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackGr.Click

        '背景色
        clrClockBack = Color.LightGreen

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackCheck()

        '自身にチェックを入れる
        cmdColorBackGr.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ピンク] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackPi_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackPi.Click

        '背景色
        clrClockBack = Color.Pink

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackCheck()

        '自身にチェックを入れる
        cmdColorBackPi.Checked = True
    End Sub


    ''' --------------------------------------------------
    ''' <summary>
    '''     背景縁色のチェックをすべてクリアする </summary>
    ''' --------------------------------------------------
    Private Sub ClrColorBackOutCheck()
        ' Nine background-edge items. Their handlers write clrClockClrBack, the field that every
        ' preset theme sets to White, and follow the same order: set the field, drop the theme,
        ' clear the group, check itself.
        cmdColorBackOutWh.Checked = False
        cmdColorBackOutBl.Checked = False
        cmdColorBackOutSl.Checked = False
        cmdColorBackOutGo.Checked = False
        cmdColorBackOutWo.Checked = False
        cmdColorBackOutOr.Checked = False
        cmdColorBackOutSk.Checked = False
        cmdColorBackOutGr.Checked = False
        ' The mapping matches the background group, including Pi as Pink.
        cmdColorBackOutPi.Checked = False
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [白] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackOutWh_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackOutWh.Click

        '背景縁色
        clrClockClrBack = Color.White

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackOutCheck()

        '自身にチェックを入れる
        cmdColorBackOutWh.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [黒] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackOutBl_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackOutBl.Click

        '背景縁色
        clrClockClrBack = Color.Black

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackOutCheck()

        '自身にチェックを入れる
        cmdColorBackOutBl.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [銀] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackOutSl_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackOutSl.Click

        '背景縁色
        clrClockClrBack = Color.Silver

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackOutCheck()

        '自身にチェックを入れる
        cmdColorBackOutSl.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ゴールド] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackOutGo_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackOutGo.Click

        '背景縁色
        clrClockClrBack = Color.Gold

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackOutCheck()

        '自身にチェックを入れる
        cmdColorBackOutGo.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ウッド] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackOutWo_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackOutWo.Click

        '背景縁色
        clrClockClrBack = Color.BurlyWood

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackOutCheck()

        '自身にチェックを入れる
        cmdColorBackOutWo.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [オレンジ] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackOutOr_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackOutOr.Click

        '背景縁色
        clrClockClrBack = Color.DarkOrange

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackOutCheck()

        '自身にチェックを入れる
        cmdColorBackOutOr.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [空色] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackOutSk_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackOutSk.Click

        '背景縁色
        clrClockClrBack = Color.LightSkyBlue

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackOutCheck()

        '自身にチェックを入れる
        cmdColorBackOutSk.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [緑] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackOutGr_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackOutGr.Click

        '背景縁色
        clrClockClrBack = Color.LightGreen

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackOutCheck()

        '自身にチェックを入れる
        cmdColorBackOutGr.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [ピンク] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorBackOutPi_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorBackOutPi.Click

        '背景縁色
        clrClockClrBack = Color.Pink

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorBackOutCheck()

        '自身にチェックを入れる
        cmdColorBackOutPi.Checked = True
    End Sub


    ''' --------------------------------------------------
    ''' <summary>
    '''     時刻情報/その他の文字色のチェックをすべてクリアする </summary>
    ''' --------------------------------------------------
    Private Sub ClrColorInfoCheck()
        ' The time-info text group has eight items and no Wo item, unlike the other color groups.
        ' Its handlers write clrTimeInfoOther, drop any theme through ClrThemeClockColor, clear
        ' this group and check themselves.
        cmdColorInfoWh.Checked = False
        cmdColorInfoBl.Checked = False
        cmdColorInfoSl.Checked = False
        cmdColorInfoGo.Checked = False
        cmdColorInfoOr.Checked = False
        cmdColorInfoGr.Checked = False
        cmdColorInfoSk.Checked = False
        ' Pi is the last of the eight text-color items; clearing all eight keeps only the clicked
        ' text color checked.
        cmdColorInfoPi.Checked = False
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [白] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorInfoWh_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorInfoWh.Click

        '時刻情報/その他の文字色
        clrTimeInfoOther = Color.White

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorInfoCheck()

        '自身にチェックを入れる
        cmdColorInfoWh.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [黒] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorInfoBl_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorInfoBl.Click

        '時刻情報/その他の文字色
        clrTimeInfoOther = Color.Black

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorInfoCheck()

        '自身にチェックを入れる
        cmdColorInfoBl.Checked = True
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    '''     [銀] クリックイベント </summary>
    ''' --------------------------------------------------
    Private Sub cmdColorInfoSl_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles cmdColorInfoSl.Click

        '時刻情報/その他の文字色
        clrTimeInfoOther = Color.Silver

        '全てのクロックテーマ色チェックをクリア
        ClrThemeClockColor()

        'すべてのチェックをクリア
        ClrColorInfoCheck()

        '自身にチェックを入れる
        cmdColorInfoSl.Checked = True
    End Sub

#End Region


End Class
