' Lets the user pick colours for the clock's info text and its hour, minute and second hands, save
' those colours, and save the form's full settings through clsXml. Each colour click handler
' follows one pattern: store a fixed named Color in one shared field, call ClrThemeClockColor,
' clear that group's checkboxes with the group's Clr...Check routine, then check the clicked box.
' The clr... fields are read again by SaveColorXmlFile and SaveXmlFile, which write each colour as
' its Color.Name. setColorChackBox goes the other way, matching each field against the same named
' colours to check the right box. The save routines rethrow errors, and the click handlers catch
' them and show a message box.
Option Explicit On

Imports System
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Security
Imports System.Timers
Imports System.ComponentModel
Imports Microsoft.VisualBasic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "カスタムテーマ"

#Region "カスタムテーマ・インフォメーション"

#Region "その他の色（時刻及び情報）"
    '●その他の色（時刻及び情報）

    Private Sub cmdColorInfoGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorInfoGo.Click
        ' Same pattern as every colour handler in this file. The field is set before
        ' ClrThemeClockColor runs, so that call already sees the new colour. The group is cleared
        ' before the clicked box is checked; if the two steps were swapped, the box just chosen
        ' would be cleared again.
        clrTimeInfoOther = Color.Gold
        ClrThemeClockColor()
        ClrColorInfoCheck()
        cmdColorInfoGo.Checked = True
    End Sub

    ''' <summary>
    ''' Dark orange for the info text. setColorChackBox tests clrTimeInfoOther against
    ''' Color.DarkOrange, so the box can be restored from a saved value.
    ''' </summary>
    Private Sub cmdColorInfoOr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorInfoOr.Click
        clrTimeInfoOther = Color.DarkOrange
        ClrThemeClockColor()
        ClrColorInfoCheck()
        cmdColorInfoOr.Checked = True
    End Sub

    ''' <summary>
    ''' The info group uses LimeGreen, while the hand groups use LightGreen. setColorChackBox tests
    ''' the info field against LimeGreen, so the two places must stay paired, or no box is checked
    ''' when the setting comes back.
    ''' </summary>
    Private Sub cmdColorInfoGr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorInfoGr.Click
        clrTimeInfoOther = Color.LimeGreen
        ClrThemeClockColor()
        ClrColorInfoCheck()
        cmdColorInfoGr.Checked = True
    End Sub

    Private Sub cmdColorInfoSk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorInfoSk.Click
        clrTimeInfoOther = Color.LightSkyBlue
        ClrThemeClockColor()
        ClrColorInfoCheck()
        cmdColorInfoSk.Checked = True
    End Sub

    ''' <summary>
    ''' Pink here must match the Color.Pink test in setColorChackBox for the info field.
    ''' </summary>
    Private Sub cmdColorInfoPi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorInfoPi.Click
        clrTimeInfoOther = Color.Pink
        ClrThemeClockColor()
        ClrColorInfoCheck()
        cmdColorInfoPi.Checked = True
    End Sub
#End Region

#Region "短針(中空)"
    '●短針（中空）

    '短針(中空)のテーマカラーをすべてチェックを外す
    Private Sub ClrColorHourOutCheck()
        ' Clears all eight hollow-hour-hand boxes, so that after a click only the handler's own
        ' box stays checked. A new colour added to this group needs a line here, a click handler,
        ' and a branch in setColorChackBox.
        cmdColorHourOutWh.Checked = False
        cmdColorHourOutBl.Checked = False
        cmdColorHourOutSl.Checked = False
        cmdColorHourOutGo.Checked = False
        cmdColorHourOutOr.Checked = False
        cmdColorHourOutGr.Checked = False
        cmdColorHourOutSk.Checked = False
        cmdColorHourOutPi.Checked = False
    End Sub

    ''' <summary>
    ''' Writes clrHourOut, the field that SaveColorXmlFile and SaveXmlFile store as HourOutColor.
    ''' The new colour is saved only when one of those routines runs.
    ''' </summary>
    Private Sub cmdColorHourOutWh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourOutWh.Click
        clrHourOut = Color.White
        ClrThemeClockColor()
        ClrColorHourOutCheck()
        cmdColorHourOutWh.Checked = True
    End Sub

    Private Sub cmdColorHourOutBl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourOutBl.Click
        clrHourOut = Color.Black
        ClrThemeClockColor()
        ClrColorHourOutCheck()
        cmdColorHourOutBl.Checked = True
    End Sub

    Private Sub cmdColorHourOutSl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourOutSl.Click
        clrHourOut = Color.Silver
        ClrThemeClockColor()
        ClrColorHourOutCheck()
        cmdColorHourOutSl.Checked = True
    End Sub

    Private Sub cmdColorHourOutGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourOutGo.Click
        clrHourOut = Color.Gold
        ClrThemeClockColor()
        ClrColorHourOutCheck()
        cmdColorHourOutGo.Checked = True
    End Sub

    ''' <summary>
    ''' The hour-hand groups use LightGreen, not the LimeGreen of the info group. setColorChackBox
    ''' tests LightGreen for clrHourOut, so these must stay the same.
    ''' </summary>
    Private Sub cmdColorHourOutGr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourOutGr.Click
        clrHourOut = Color.LightGreen
        ClrThemeClockColor()
        ClrColorHourOutCheck()
        cmdColorHourOutGr.Checked = True
    End Sub

    Private Sub cmdColorHourOutSk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourOutSk.Click
        clrHourOut = Color.LightSkyBlue
        ClrThemeClockColor()
        ClrColorHourOutCheck()
        cmdColorHourOutSk.Checked = True
    End Sub

    Private Sub cmdColorHourOutPi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourOutPi.Click
        clrHourOut = Color.Pink
        ClrThemeClockColor()
        ClrColorHourOutCheck()
        cmdColorHourOutPi.Checked = True
    End Sub

    ''' <summary>
    ''' The orange handler comes last in this group, but the handlers do not depend on each other's
    ''' order. Each one sets the field and the checkbox state completely by itself.
    ''' </summary>
    Private Sub cmdColorHourOutOr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourOutOr.Click
        clrHourOut = Color.DarkOrange
        ClrThemeClockColor()
        ClrColorHourOutCheck()
        cmdColorHourOutOr.Checked = True
    End Sub
#End Region

#Region "短針(内部)"
    '●短針（内部）

    '短針(内部)のテーマカラーをすべてチェックを外す
    Private Sub ClrColorHourInCheck()
        ' Clears the eight inner-hour-hand boxes. Each inner-hour handler calls it before checking
        ' its own box, so exactly one box shows as selected.
        cmdColorHourInWh.Checked = False
        cmdColorHourInBl.Checked = False
        cmdColorHourInSl.Checked = False
        cmdColorHourInGo.Checked = False
        cmdColorHourInOr.Checked = False
        cmdColorHourInGr.Checked = False
        cmdColorHourInSk.Checked = False
        cmdColorHourInPi.Checked = False
    End Sub

    ''' <summary>
    ''' Writes clrHour, which is saved as HourColor. This is separate from clrHourOut, so the hollow
    ''' and inner parts of the hour hand can have different colours.
    ''' </summary>
    Private Sub cmdColorHourInWh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourInWh.Click
        clrHour = Color.White
        ClrThemeClockColor()
        ClrColorHourInCheck()
        cmdColorHourInWh.Checked = True
    End Sub

    Private Sub cmdColorHourInBl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourInBl.Click
        ' Black is a choice here, so a hand can be set to the same colour as a black face; nothing
        ' in this file blocks that.
        clrHour = Color.Black
        ClrThemeClockColor()
        ClrColorHourInCheck()
        cmdColorHourInBl.Checked = True
    End Sub

    Private Sub cmdColorHourInSl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourInSl.Click
        clrHour = Color.Silver
        ClrThemeClockColor()
        ClrColorHourInCheck()
        cmdColorHourInSl.Checked = True
    End Sub

    Private Sub cmdColorHourInGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourInGo.Click
        clrHour = Color.Gold
        ClrThemeClockColor()
        ClrColorHourInCheck()
        cmdColorHourInGo.Checked = True
    End Sub

    Private Sub cmdColorHourInOr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourInOr.Click
        clrHour = Color.DarkOrange
        ClrThemeClockColor()
        ClrColorHourInCheck()
        cmdColorHourInOr.Checked = True
    End Sub

    Private Sub cmdColorHourInGr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourInGr.Click
        clrHour = Color.LightGreen
        ClrThemeClockColor()
        ClrColorHourInCheck()
        cmdColorHourInGr.Checked = True
    End Sub

    Private Sub cmdColorHourInSk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourInSk.Click
        clrHour = Color.LightSkyBlue
        ClrThemeClockColor()
        ClrColorHourInCheck()
        cmdColorHourInSk.Checked = True
    End Sub

    Private Sub cmdColorHourInPi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHourInPi.Click
        clrHour = Color.Pink
        ClrThemeClockColor()
        ClrColorHourInCheck()
        cmdColorHourInPi.Checked = True
    End Sub
#End Region

#Region "長針(中空)"
    '●長針（中空）

    '長針(中空)のテーマカラーをすべてチェックを外す
    Private Sub ClrColorMinuteOutCheck()
        ' Clears the eight hollow-minute-hand boxes before a minute-hollow handler checks its own.
        cmdColorMinuteOutWh.Checked = False
        cmdColorMinuteOutBl.Checked = False
        cmdColorMinuteOutSl.Checked = False
        cmdColorMinuteOutGo.Checked = False
        cmdColorMinuteOutOr.Checked = False
        cmdColorMinuteOutGr.Checked = False
        cmdColorMinuteOutSk.Checked = False
        cmdColorMinuteOutPi.Checked = False
    End Sub

    ''' <summary>
    ''' Writes clrMinuteOut, which is saved as MinuteOutColor. ClrThemeClockColor is called right
    ''' after the assignment so it sees the new value.
    ''' </summary>
    Private Sub cmdColorMinuteOutWh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteOutWh.Click
        clrMinuteOut = Color.White
        ClrThemeClockColor()
        ClrColorMinuteOutCheck()
        cmdColorMinuteOutWh.Checked = True
    End Sub

    Private Sub cmdColorMinuteOutBl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteOutBl.Click
        clrMinuteOut = Color.Black
        ClrThemeClockColor()
        ClrColorMinuteOutCheck()
        cmdColorMinuteOutBl.Checked = True
    End Sub

    Private Sub cmdColorMinuteOutSl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteOutSl.Click
        clrMinuteOut = Color.Silver
        ClrThemeClockColor()
        ClrColorMinuteOutCheck()
        cmdColorMinuteOutSl.Checked = True
    End Sub

    Private Sub cmdColorMinuteOutGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteOutGo.Click
        clrMinuteOut = Color.Gold
        ClrThemeClockColor()
        ClrColorMinuteOutCheck()
        cmdColorMinuteOutGo.Checked = True
    End Sub

    Private Sub cmdColorMinuteOutOr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteOutOr.Click
        clrMinuteOut = Color.DarkOrange
        ClrThemeClockColor()
        ClrColorMinuteOutCheck()
        cmdColorMinuteOutOr.Checked = True
    End Sub

    ''' <summary>
    ''' LightGreen must match the clrMinuteOut branch in setColorChackBox, or the box will not be
    ''' restored.
    ''' </summary>
    Private Sub cmdColorMinuteOutGr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteOutGr.Click
        clrMinuteOut = Color.LightGreen
        ClrThemeClockColor()
        ClrColorMinuteOutCheck()
        cmdColorMinuteOutGr.Checked = True
    End Sub

    Private Sub cmdColorMinuteOutSk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteOutSk.Click
        clrMinuteOut = Color.LightSkyBlue
        ClrThemeClockColor()
        ClrColorMinuteOutCheck()
        cmdColorMinuteOutSk.Checked = True
    End Sub

    Private Sub cmdColorMinuteOutPi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteOutPi.Click
        clrMinuteOut = Color.Pink
        ClrThemeClockColor()
        ClrColorMinuteOutCheck()
        cmdColorMinuteOutPi.Checked = True
    End Sub
#End Region

#Region "長針(内部)"
    '●長針（内部）

    '長針(内部)のテーマカラーをすべてチェックを外す
    Private Sub ClrColorMinuteInCheck()
        ' Clears the eight inner-minute-hand boxes before the clicked one is checked.
        cmdColorMinuteInWh.Checked = False
        cmdColorMinuteInBl.Checked = False
        cmdColorMinuteInSl.Checked = False
        cmdColorMinuteInGo.Checked = False
        cmdColorMinuteInOr.Checked = False
        cmdColorMinuteInGr.Checked = False
        cmdColorMinuteInSk.Checked = False
        cmdColorMinuteInPi.Checked = False
    End Sub

    ''' <summary>
    ''' Writes clrMinute, which is saved as MinuteColor. It follows the same set, call
    ''' ClrThemeClockColor, clear and check order as every other group.
    ''' </summary>
    Private Sub cmdColorMinuteInWh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteInWh.Click
        clrMinute = Color.White
        ClrThemeClockColor()
        ClrColorMinuteInCheck()
        cmdColorMinuteInWh.Checked = True
    End Sub

    Private Sub cmdColorMinuteInBl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteInBl.Click
        clrMinute = Color.Black
        ClrThemeClockColor()
        ClrColorMinuteInCheck()
        cmdColorMinuteInBl.Checked = True
    End Sub

    Private Sub cmdColorMinuteInSl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteInSl.Click
        clrMinute = Color.Silver
        ClrThemeClockColor()
        ClrColorMinuteInCheck()
        cmdColorMinuteInSl.Checked = True
    End Sub

    Private Sub cmdColorMinuteInGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteInGo.Click
        clrMinute = Color.Gold
        ClrThemeClockColor()
        ClrColorMinuteInCheck()
        cmdColorMinuteInGo.Checked = True
    End Sub

    Private Sub cmdColorMinuteInOr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteInOr.Click
        clrMinute = Color.DarkOrange
        ClrThemeClockColor()
        ClrColorMinuteInCheck()
        cmdColorMinuteInOr.Checked = True
    End Sub

    Private Sub cmdColorMinuteInGr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteInGr.Click
        clrMinute = Color.LightGreen
        ClrThemeClockColor()
        ClrColorMinuteInCheck()
        cmdColorMinuteInGr.Checked = True
    End Sub

    Private Sub cmdColorMinuteInSk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteInSk.Click
        clrMinute = Color.LightSkyBlue
        ClrThemeClockColor()
        ClrColorMinuteInCheck()
        cmdColorMinuteInSk.Checked = True
    End Sub

    Private Sub cmdColorMinuteInPi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorMinuteInPi.Click
        clrMinute = Color.Pink
        ClrThemeClockColor()
        ClrColorMinuteInCheck()
        cmdColorMinuteInPi.Checked = True
    End Sub
#End Region

#Region "秒針"
    '●秒針

    '秒針のテーマカラーをすべてチェックを外す
    Private Sub ClrColorSecondCheck()
        ' The second-hand group has Red (cmdColorSecondRe) where the other hand groups have
        ' DarkOrange, so this list clears Re and has no Or. It still clears eight boxes.
        cmdColorSecondWh.Checked = False
        cmdColorSecondBl.Checked = False
        cmdColorSecondSl.Checked = False
        cmdColorSecondGo.Checked = False
        cmdColorSecondRe.Checked = False
        cmdColorSecondGr.Checked = False
        cmdColorSecondSk.Checked = False
        cmdColorSecondPi.Checked = False
    End Sub

    ''' <summary>
    ''' Writes clrSecond, which is saved as SecondColor.
    ''' </summary>
    Private Sub cmdColorSecondWh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorSecondWh.Click
        clrSecond = Color.White
        ClrThemeClockColor()
        ClrColorSecondCheck()
        cmdColorSecondWh.Checked = True
    End Sub

    Private Sub cmdColorSecondBl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorSecondBl.Click
        clrSecond = Color.Black
        ClrThemeClockColor()
        ClrColorSecondCheck()
        cmdColorSecondBl.Checked = True
    End Sub

    Private Sub cmdColorSecondSl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorSecondSl.Click
        clrSecond = Color.Silver
        ClrThemeClockColor()
        ClrColorSecondCheck()
        cmdColorSecondSl.Checked = True
    End Sub

    Private Sub cmdColorSecondGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorSecondGo.Click
        clrSecond = Color.Gold
        ClrThemeClockColor()
        ClrColorSecondCheck()
        cmdColorSecondGo.Checked = True
    End Sub

    ''' <summary>
    ''' Red is offered only for the second hand. setColorChackBox tests Color.Red only for
    ''' clrSecond.
    ''' </summary>
    Private Sub cmdColorSecondRe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorSecondRe.Click
        clrSecond = Color.Red
        ClrThemeClockColor()
        ClrColorSecondCheck()
        cmdColorSecondRe.Checked = True
    End Sub

    Private Sub cmdColorSecondSk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorSecondSk.Click
        clrSecond = Color.LightSkyBlue
        ClrThemeClockColor()
        ClrColorSecondCheck()
        cmdColorSecondSk.Checked = True
    End Sub

    Private Sub cmdColorSecondGr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorSecondGr.Click
        clrSecond = Color.LightGreen
        ClrThemeClockColor()
        ClrColorSecondCheck()
        cmdColorSecondGr.Checked = True
    End Sub

    Private Sub cmdColorSecondPi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorSecondPi.Click
        clrSecond = Color.Pink
        ClrThemeClockColor()
        ClrColorSecondCheck()
        cmdColorSecondPi.Checked = True
    End Sub
#End Region
#End Region
#End Region

    'カスタムテーマをファイルに保存
    Private Sub SaveColorXmlFile()
        Try
            ' Builds a clsColorSetting from the nine shared colour fields and hands it to
            ' clsXml.SetColorSettingFile. Only colours are written, not window position or other
            ' options; SaveXmlFile writes those.
            Dim clsXml As New clsXml
            Dim clsClrSetting As New clsColorSetting
            With clsClrSetting
                ' Color.Name gives the colour's known name, such as "Gold" for Color.Gold. Because
                ' every handler assigns a named Color, each value written here is a colour name.
                .ClockColor = clrClock.Name
                .ClockBackColor = clrClockBack.Name
                .ClockBackClrColor = clrClockClrBack.Name
                .TimeInfoColor = clrTimeInfoOther.Name
                .HourColor = clrHour.Name
                .HourOutColor = clrHourOut.Name
                .MinuteColor = clrMinute.Name
                .MinuteOutColor = clrMinuteOut.Name
                .SecondColor = clrSecond.Name
            End With
            ' Writing only happens here, after every property has been filled in.
            clsXml.SetColorSettingFile(clsClrSetting)
        Catch ex As Exception
            ' Passes any failure up to the caller. cmdColorCustomSave_Click catches it and shows
            ' it to the user.
            Throw ex
        End Try
    End Sub

    Private Sub cmdColorCustomSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorCustomSave.Click
        Try
            Dim res As DialogResult
            ' Asks for confirmation first. Only a Yes answer writes the colour file.
            res = MessageBox.Show(AnalogConst.MSG_MESSAGE_COLOR_SAVE, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If res = DialogResult.Yes Then
                SaveColorXmlFile()
                ' This success message is reached only if SaveColorXmlFile returned normally. If
                ' it throws, control jumps to the Catch, and the user sees the system error
                ' message instead.
                MessageBox.Show(AnalogConst.MSG_MESSAGE_COLOR_XML_SAVED, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Shows the generic system error text with the exception message added on a new line.
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM & vbNewLine & ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub


    Private Sub cmdXmlAutoSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXmlAutoSave.Click
        Try
            ' Checked is read as the state before this click, and the handler flips it itself. If
            ' it was on, auto-save is turned off here; if it was off, auto-save is turned on with
            ' no prompt.
            If cmdXmlAutoSave.Checked = True Then
                ' Both the checkbox and the XMLAutoSave flag are turned off before the prompt, so
                ' the in-memory state is already off whatever the user answers.
                cmdXmlAutoSave.Checked = False
                XMLAutoSave = False
                Dim res As DialogResult
                res = MessageBox.Show(AnalogConst.MSG_MESSAGE_AUTO_SAVE & vbNewLine & _
                AnalogConst.MSG_MESSAGE_AUTO_SAVE_IN_HERE, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If res = DialogResult.Yes Then
                    ' SaveXmlFile copies the now-False XMLAutoSave into the settings item, so
                    ' answering Yes saves the off state as well.
                    SaveXmlFile()
                    MessageBox.Show(AnalogConst.MSG_MESSAGE_XML_SAVED, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' On No, the flag stays off in memory but is not written here, so the file
                    ' keeps its earlier value until a later save.
                    Exit Sub
                End If
            Else
                ' Turning auto-save on only changes the checkbox and the flag; nothing is written
                ' until a save runs.
                cmdXmlAutoSave.Checked = True
                XMLAutoSave = True
            End If
        Catch ex As Exception
            ' If SaveXmlFile throws, the checkbox and XMLAutoSave have already been set to off and
            ' are not put back.
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM & vbNewLine & ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    Private Sub cmdXmlSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXmlSave.Click
        Try
            ' Writes the full settings at once with no confirmation. The success message appears
            ' only if no exception was thrown.
            SaveXmlFile()
            MessageBox.Show(AnalogConst.MSG_MESSAGE_XML_SAVED, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Unlike the colour save, a failure here shows the XML-save error text rather than the
            ' generic system error.
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_XML_SAVE & vbNewLine & ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub


    '設定ファイルへの保存
    Private Sub SaveXmlFile()
        Try
            ' Snapshots the form's current state into a clsXmlItem, then writes it with
            ' clsXml.SetXmlFile. That covers position, display options, theme flags, the nine
            ' colours, auto-save, the erase options and the task bar icon setting.
            Dim clsItem As New clsXmlItem
            Dim clsXml As New clsXml
            With clsItem
                ' Left and Top store the form's current on-screen position as the start point.
                .StartPointX = Me.Left
                .StartPointY = Me.Top
                .ShowTopMost = ShowTopMost
                .ShowOpacity = ShowOpacity
                .ClockSizeDiffer = ClockSizeDiffer
                .ShowFix = ShowFix
                .ShowClockFace = ShowClockFace
                .ClockDesignInfo = ClockDesignInfo
                .ClockDesignSecond = ClockDesignSecond
                .ClockDesignHandMotionH = ClockDesignHandMotionH
                .ClockDesignHandMotionM = ClockDesignHandMotionM
                ' Each theme preset flag and ClockColorCustom is copied as it stands. This routine
                ' does not check that only one of them is set.
                .ClockColorDefault = ClockColorDefault
                .ClockColorBkDiamond = ClockColorBkDiamond
                .ClockColorMtCrystal = ClockColorMtCrystal
                .ClockColorDeepForest = ClockColorDeepForest
                .ClockColorClassicYellow = ClockColorClassicYellow
                .ClockColorOceanBlue = ClockColorOceanBlue
                .ClockColorSweetPink = ClockColorSweetPink
                .ClockColorCustom = ClockColorCustom
                ' These nine colour names are the same fields that SaveColorXmlFile writes. A new
                ' colour field must be added to both routines to be saved in both places.
                .ClockColor = clrClock.Name
                .ClockBackColor = clrClockBack.Name
                .ClockBackClrColor = clrClockClrBack.Name
                .TimeInfoColor = clrTimeInfoOther.Name
                .HourColor = clrHour.Name
                .HourOutColor = clrHourOut.Name
                .MinuteColor = clrMinute.Name
                .MinuteOutColor = clrMinuteOut.Name
                .SecondColor = clrSecond.Name
                ' The current XMLAutoSave value is saved with the rest. cmdXmlAutoSave_Click
                ' relies on this to save its off state.
                .XMLAutoSave = XMLAutoSave
                .MomentErase = MomentErase
                .MomentEraseDoubleClick = MomentEraseDoubleClick
                .MomentEraseCtrlMove = MomentEraseCtrlMove
                .MomentEraseTimeDoubleClick = MomentEraseTimeDoubleClick
                .MomentEraseTimeCtrlMove = MomentEraseTimeCtrlMove
                .ShowTaskBarIcon = ShowTaskBarIcon
            End With
            ' The file is written only after every property is filled in; a failure in SetXmlFile
            ' reaches the Catch below.
            clsXml.SetXmlFile(clsItem)
        Catch ex As Exception
            ' Rethrows to the caller. cmdXmlSave_Click and cmdXmlAutoSave_Click each show their
            ' own error message.
            Throw ex
        End Try
    End Sub


    '色指定用標準checkboxの描画
    Private Sub setColorChackBox()
        Try
#Region "時計(メインスキン)色情報"
            ' Each block only sets Checked = True on the box that matches; it never clears the
            ' others. If a field matches none of the tested colours, no box in that group is
            ' checked. Color.Equals compares more than the ARGB value, including whether the
            ' colour is a named known colour. So a colour with the same RGB but a different origin
            ' does not match.
            If clrClock.Equals(Color.White) Then
                cmdColorClockWh.Checked = True
            ElseIf clrClock.Equals(Color.Black) Then
                cmdColorClockBl.Checked = True
            ElseIf clrClock.Equals(Color.Silver) Then
                cmdColorClockSl.Checked = True
            ElseIf clrClock.Equals(Color.Gold) Then
                cmdColorClockGo.Checked = True
            ElseIf clrClock.Equals(Color.BurlyWood) Then
                cmdColorClockWo.Checked = True
            ElseIf clrClock.Equals(Color.DarkOrange) Then
                cmdColorClockOr.Checked = True
            ElseIf clrClock.Equals(Color.LightSkyBlue) Then
                cmdColorClockSk.Checked = True
            ElseIf clrClock.Equals(Color.LightGreen) Then
                cmdColorClockGr.Checked = True
            ElseIf clrClock.Equals(Color.LightPink) Then
                ' The main clock colour is tested against LightPink, while the other groups test
                ' Pink. A pink main colour is recognised only if it was stored as LightPink.
                cmdColorClockPi.Checked = True
            End If
#End Region

#Region "時計(中スキン)色情報"
            ' The middle-face colour (clrClockBack) and the colour tested next (clrClockClrBack)
            ' each check a box in their own group, so the two groups can show different
            ' selections.
            If clrClockBack.Equals(Color.White) Then
                cmdColorBackWh.Checked = True
            ElseIf clrClockBack.Equals(Color.Black) Then
                cmdColorBackBl.Checked = True
            ElseIf clrClockBack.Equals(Color.Silver) Then
                cmdColorBackSl.Checked = True
            ElseIf clrClockBack.Equals(Color.Gold) Then
                cmdColorBackGo.Checked = True
            ElseIf clrClockBack.Equals(Color.BurlyWood) Then
                cmdColorBackWo.Checked = True
            ElseIf clrClockBack.Equals(Color.DarkOrange) Then
                cmdColorBackOr.Checked = True
            ElseIf clrClockBack.Equals(Color.LightSkyBlue) Then
                cmdColorBackSk.Checked = True
            ElseIf clrClockBack.Equals(Color.LightGreen) Then
                cmdColorBackGr.Checked = True
            ElseIf clrClockBack.Equals(Color.Pink) Then
                cmdColorBackPi.Checked = True
            End If

            ' clrClockClrBack is matched against the same nine colours as clrClockBack, including
            ' BurlyWood for the Wo box.
            If clrClockClrBack.Equals(Color.White) Then
                cmdColorBackOutWh.Checked = True
            ElseIf clrClockClrBack.Equals(Color.Black) Then
                cmdColorBackOutBl.Checked = True
            ElseIf clrClockClrBack.Equals(Color.Silver) Then
                cmdColorBackOutSl.Checked = True
            ElseIf clrClockClrBack.Equals(Color.Gold) Then
                cmdColorBackOutGo.Checked = True
            ElseIf clrClockClrBack.Equals(Color.BurlyWood) Then
                cmdColorBackOutWo.Checked = True
            ElseIf clrClockClrBack.Equals(Color.DarkOrange) Then
                cmdColorBackOutOr.Checked = True
            ElseIf clrClockClrBack.Equals(Color.LightSkyBlue) Then
                cmdColorBackOutSk.Checked = True
            ElseIf clrClockClrBack.Equals(Color.LightGreen) Then
                cmdColorBackOutGr.Checked = True
            ElseIf clrClockClrBack.Equals(Color.Pink) Then
                cmdColorBackOutPi.Checked = True
            End If
#End Region

#Region "その他の色（時刻及び情報）色情報"
            ' The info colour group offers no BurlyWood box, so a BurlyWood value here checks
            ' nothing.
            If clrTimeInfoOther.Equals(Color.White) Then
                cmdColorInfoWh.Checked = True
            ElseIf clrTimeInfoOther.Equals(Color.Black) Then
                cmdColorInfoBl.Checked = True
            ElseIf clrTimeInfoOther.Equals(Color.Silver) Then
                cmdColorInfoSl.Checked = True
            ElseIf clrTimeInfoOther.Equals(Color.Gold) Then
                cmdColorInfoGo.Checked = True
            ElseIf clrTimeInfoOther.Equals(Color.DarkOrange) Then
                cmdColorInfoOr.Checked = True
            ElseIf clrTimeInfoOther.Equals(Color.LightSkyBlue) Then
                cmdColorInfoSk.Checked = True
            ElseIf clrTimeInfoOther.Equals(Color.LimeGreen) Then
                ' LimeGreen, not LightGreen, matches cmdColorInfoGr_Click, which stores
                ' Color.LimeGreen.
                cmdColorInfoGr.Checked = True
            ElseIf clrTimeInfoOther.Equals(Color.Pink) Then
                cmdColorInfoPi.Checked = True
            End If
#End Region

#Region "短針(内部)色情報"
            ' Restores the inner-hour-hand box from clrHour, using the same colours that the
            ' inner-hour handlers assign.
            If clrHour.Equals(Color.White) Then
                cmdColorHourInWh.Checked = True
            ElseIf clrHour.Equals(Color.Black) Then
                cmdColorHourInBl.Checked = True
            ElseIf clrHour.Equals(Color.Silver) Then
                cmdColorHourInSl.Checked = True
            ElseIf clrHour.Equals(Color.Gold) Then
                cmdColorHourInGo.Checked = True
            ElseIf clrHour.Equals(Color.DarkOrange) Then
                cmdColorHourInOr.Checked = True
            ElseIf clrHour.Equals(Color.LightGreen) Then
                cmdColorHourInGr.Checked = True
            ElseIf clrHour.Equals(Color.LightSkyBlue) Then
                cmdColorHourInSk.Checked = True
            ElseIf clrHour.Equals(Color.Pink) Then
                cmdColorHourInPi.Checked = True
            End If
#End Region

#Region "短針(中空)色情報"
            ' Restores the hollow-hour-hand box from clrHourOut. The eight colours tested here are
            ' the ones the hollow-hour handlers assign.
            If clrHourOut.Equals(Color.White) Then
                cmdColorHourOutWh.Checked = True
            ElseIf clrHourOut.Equals(Color.Black) Then
                cmdColorHourOutBl.Checked = True
            ElseIf clrHourOut.Equals(Color.Silver) Then
                cmdColorHourOutSl.Checked = True
            ElseIf clrHourOut.Equals(Color.Gold) Then
                cmdColorHourOutGo.Checked = True
            ElseIf clrHourOut.Equals(Color.DarkOrange) Then
                cmdColorHourOutOr.Checked = True
            ElseIf clrHourOut.Equals(Color.LightGreen) Then
                cmdColorHourOutGr.Checked = True
            ElseIf clrHourOut.Equals(Color.LightSkyBlue) Then
                cmdColorHourOutSk.Checked = True
            ElseIf clrHourOut.Equals(Color.Pink) Then
                cmdColorHourOutPi.Checked = True
            End If
#End Region

#Region "長針(内部)色情報"
            ' Restores the inner-minute-hand box from clrMinute.
            If clrMinute.Equals(Color.White) Then
                cmdColorMinuteInWh.Checked = True
            ElseIf clrMinute.Equals(Color.Black) Then
                cmdColorMinuteInBl.Checked = True
            ElseIf clrMinute.Equals(Color.Silver) Then
                cmdColorMinuteInSl.Checked = True
            ElseIf clrMinute.Equals(Color.Gold) Then
                cmdColorMinuteInGo.Checked = True
            ElseIf clrMinute.Equals(Color.DarkOrange) Then
                cmdColorMinuteInOr.Checked = True
            ElseIf clrMinute.Equals(Color.LightGreen) Then
                cmdColorMinuteInGr.Checked = True
            ElseIf clrMinute.Equals(Color.LightSkyBlue) Then
                cmdColorMinuteInSk.Checked = True
            ElseIf clrMinute.Equals(Color.Pink) Then
                cmdColorMinuteInPi.Checked = True
            End If
#End Region

#Region "長針(中空)色情報"
            ' Restores the hollow-minute-hand box from clrMinuteOut.
            If clrMinuteOut.Equals(Color.White) Then
                cmdColorMinuteOutWh.Checked = True
            ElseIf clrMinuteOut.Equals(Color.Black) Then
                cmdColorMinuteOutBl.Checked = True
            ElseIf clrMinuteOut.Equals(Color.Silver) Then
                cmdColorMinuteOutSl.Checked = True
            ElseIf clrMinuteOut.Equals(Color.Gold) Then
                cmdColorMinuteOutGo.Checked = True
            ElseIf clrMinuteOut.Equals(Color.DarkOrange) Then
                cmdColorMinuteOutOr.Checked = True
            ElseIf clrMinuteOut.Equals(Color.LightGreen) Then
                cmdColorMinuteOutGr.Checked = True
            ElseIf clrMinuteOut.Equals(Color.LightSkyBlue) Then
                cmdColorMinuteOutSk.Checked = True
            ElseIf clrMinuteOut.Equals(Color.Pink) Then
                cmdColorMinuteOutPi.Checked = True
            End If
#End Region

#Region "秒針色情報"
            ' The second-hand check tests Red in the place of DarkOrange, matching the colours
            ' offered by the second-hand handlers.
            If clrSecond.Equals(Color.White) Then
                cmdColorSecondWh.Checked = True
            ElseIf clrSecond.Equals(Color.Black) Then
                cmdColorSecondBl.Checked = True
            ElseIf clrSecond.Equals(Color.Silver) Then
                cmdColorSecondSl.Checked = True
            ElseIf clrSecond.Equals(Color.Gold) Then
                cmdColorSecondGo.Checked = True
            ElseIf clrSecond.Equals(Color.Red) Then
                cmdColorSecondRe.Checked = True
            ElseIf clrSecond.Equals(Color.LightGreen) Then
                cmdColorSecondGr.Checked = True
            ElseIf clrSecond.Equals(Color.LightSkyBlue) Then
                cmdColorSecondSk.Checked = True
            ElseIf clrSecond.Equals(Color.Pink) Then
                cmdColorSecondPi.Checked = True
            End If
#End Region

        Catch ex As Exception
            ' Rethrows, so any failure while setting the checkboxes goes to whoever called this
            ' routine.
            Throw ex
        End Try
    End Sub

End Class
