' Declares the state of a desktop analog clock form: its context-menu items, tray icon, timer, and
' the fields for drawing geometry, display options, hand motion, color scheme and moment-erase
' settings. Every control is declared WithEvents, so any method of the partial class can take its
' events through a Handles clause. The mutex field is Shared, so one object is visible to every
' Form1 in the process. Until code assigns them, the fields keep their type defaults: Integer 0,
' Boolean False, Color.Empty.
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

''' <summary>
''' デスクトップアナログ時計
''' </summary>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region" Windows フォーム デザイナで生成されたコード "

    '** メニューバーの宣言 **************
    Friend WithEvents cmdColorHourOutWh As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' These are the older MenuItem type, not ToolStripMenuItem, which matches the ContextMenu
    ''' holders below. Because they are WithEvents, replacing an item in code re-attaches any
    ''' Handles-bound handlers to the new instance.
    ''' </summary>
    Friend WithEvents cmdXmlLoad As System.Windows.Forms.MenuItem
    Friend WithEvents cmdXmlSave As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The color items follow one pattern: cmdColor, then a clock part (Hour, Minute, Second, Back,
    ''' Clock, Info, with In or Out after Hour and Minute), then a two-letter suffix. The same
    ''' suffix set recurs across parts, so a scheme added to one part usually needs a matching item
    ''' in each sibling group.
    ''' </summary>
    Friend WithEvents cmdColorHourOutBl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourOutSl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdXml As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourOutGo As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorSecondPi As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourOutGr As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorSecondGr As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourOutSk As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorSecondSk As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorSecondRe As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorSecondGo As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorSecondSl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourOutPi As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourInWh As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorSecondBl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorSecondWh As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorInfoPi As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorInfoSk As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorInfoOr As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorInfoGr As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorInfoGo As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorInfoSl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorInfoBl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorInfoWh As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteIn As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteOut As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourIn As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourOut As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourInBl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorBackWo As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourInSl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourInGo As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourInGr As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorBackPi As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorBackGr As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorBackOr As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorBackSk As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorBackGo As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorBackSl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorBackBl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorBackWh As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorClockWo As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorClockOr As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorClockBl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorClockPi As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorClockGr As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourInSk As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorClockSk As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourInPi As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourOutOr As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHourInOr As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorClockGo As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteOutWh As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteOutBl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteOutSl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorClockSl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteOutGo As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteOutOr As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteOutGr As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorBack As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteOutSk As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteOutPi As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteInWh As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorInfo As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteInBl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteInSl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteInGo As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorSecond As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinuteInOr As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorMinute As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorHour As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorClock As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' MenuItem1 to MenuItem9 have generic names, so only the code that builds the menu shows where
    ''' each one sits.
    ''' </summary>
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorDefault As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColor As System.Windows.Forms.MenuItem
    Friend WithEvents cmdShowFixOff As System.Windows.Forms.MenuItem
    Friend WithEvents cmdShowFixOn As System.Windows.Forms.MenuItem
    Friend WithEvents cmdShowFixRightDown As System.Windows.Forms.MenuItem
    Friend WithEvents cmdShowFixLeftDown As System.Windows.Forms.MenuItem
    Friend WithEvents cmdShowFixRightUp As System.Windows.Forms.MenuItem
    Friend WithEvents cmdShowFixLeftUp As System.Windows.Forms.MenuItem
    Friend WithEvents cmdShowFix As System.Windows.Forms.MenuItem
    Friend WithEvents cmdQuit As System.Windows.Forms.MenuItem
    Friend WithEvents cmdSkeletonMostLight As System.Windows.Forms.MenuItem
    Friend WithEvents cmdSkeletonLight As System.Windows.Forms.MenuItem
    Friend WithEvents cmdSkeletonNormal As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The Dbl and Ctrl families carry the same numeric suffixes: 01, 03, 05, 07, 10, 30 and 60.
    ''' They sit alongside the Integer fields MomentEraseTimeDoubleClick and
    ''' MomentEraseTimeCtrlMove, so a suffix added to one family should also be added to the other.
    ''' </summary>
    Friend WithEvents cmdMomentDelTimeDbl60 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTimeCtrl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdSkeletonStrong As System.Windows.Forms.MenuItem
    Friend WithEvents cmdSkeletonNoing As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTimeCtrl01 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTimeCtrl03 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdSkeleton As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTimeCtrl05 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdForeFront As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTimeCtrl07 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Csize20 to Csize40 step by five. They sit alongside NowClockSize and ClockSizeDiffer, which
    ''' hold size values as whole Integers.
    ''' </summary>
    Friend WithEvents Csize40 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTimeDbl30 As System.Windows.Forms.MenuItem
    Friend WithEvents Csize20 As System.Windows.Forms.MenuItem
    Friend WithEvents Csize25 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTimeCtrl10 As System.Windows.Forms.MenuItem
    Friend WithEvents Csize30 As System.Windows.Forms.MenuItem
    Friend WithEvents Csize35 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelOff As System.Windows.Forms.MenuItem
    Friend WithEvents Csize As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTimeCtrl30 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTime As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' This is a ContextMenu, the pre-ToolStrip menu class, so its children must be MenuItem
    ''' instances.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents cmdMomentDelTimeCtrl60 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelAni As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTimeDbl10 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread. Tick handlers can therefore touch
    ''' the form and its controls directly, but a slow handler delays painting and input.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' This is a second context menu, separate from ContextMenu1, so the tray icon and the form can
    ''' offer different commands.
    ''' </summary>
    Friend WithEvents NotifyContext As System.Windows.Forms.ContextMenu
    Friend WithEvents NotifyCmdEnd As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelCtrl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdTaskBarIcon As System.Windows.Forms.MenuItem
    Friend WithEvents cmdTaskBar As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelInTask As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A NotifyIcon appears in the notification area only while Visible is True. It should be
    ''' hidden or disposed when the form closes, or the icon can stay there until the mouse passes
    ''' over it.
    ''' </summary>
    Friend WithEvents DesiNotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents cmdMomentDelOn As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorCustom As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdColorCustomSave As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTimeDbl07 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelDbl As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTimeDbl05 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDel As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTimeDbl03 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTimeDbl01 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdMomentDelTimeDbl As System.Windows.Forms.MenuItem
    '** フォームを閉じる時に必要 **
    Private components As System.ComponentModel.IContainer

    '** フィールド定義CH **
    Private Shared ChackMutex As System.Threading.Mutex   ' ミューテックスオブジェクト
    ''' <summary>
    ''' pathStartX, pathStartY, pathWidth and pathHeight are whole-pixel Integers, so any bounds
    ''' worked out by division are truncated or rounded before drawing.
    ''' </summary>
    Private pathStartX As Integer           ' 描画開始位置 X座標
    Private pathStartY As Integer           ' 描画開始位置 Y座標
    Private pathWidth As Integer            ' 描画幅
    Private pathHeight As Integer           ' 描画高
    ''' <summary>
    ''' Form and picture-box sizes are kept as separate pairs, so a client area smaller than the
    ''' form's outer size can be stored apart from it.
    ''' </summary>
    Private FormWidth As Integer            ' フォームの幅
    Private FormHeight As Integer           ' フォームの高さ
    Private PicWidth As Integer             ' ピクチャーボックスの幅
    Private PicHeight As Integer            ' ピクチャーボックスの高さ
    ''' <summary>
    ''' The click point is stored apart from the clock center in ClineX and ClineY, so the two
    ''' coordinate pairs can differ.
    ''' </summary>
    Private OnClickMouseX As Integer        ' マウスのX座標を保持
    Private OnClickMouseY As Integer        ' マウスのY座標を保持
    Private ClineX As Integer               ' 時計の中心座標のXを保持
    Private ClineY As Integer               ' 時計の中心座標のYを保持
    ''' <summary>
    ''' Being Integer, r holds the radius in whole pixels; a radius derived by halving an odd width
    ''' loses its fraction.
    ''' </summary>
    Private r As Integer                    ' 円の半径
    ''' <summary>
    ''' Fixed display uses two fields: a Boolean flag, and an Integer that holds the chosen
    ''' position. Code that changes one usually has to keep the other consistent with it.
    ''' </summary>
    Private ShowFixFlg As Boolean           ' 固定表示時のフラグ
    Private ShowFix As Integer              ' 表示位置・固定を保持
    Private ShowTopMost As Boolean          ' 常に前面
    Private ShowTaskBarIcon As Boolean      ' タスクバーへのアイコン表示有無
    ''' <summary>
    ''' The opacity is an Integer, whereas Form.Opacity takes a Double from 0 to 1, so the value
    ''' must be scaled before it reaches the form.
    ''' </summary>
    Private ShowOpacity As Integer          ' 不透明度を保持
    Private ClockSizeDiffer As Integer      ' 時計サイズの差を保持
    Private ShowClockFace As Boolean        ' 時計の文字盤表示有無

    ''' <summary>
    ''' The clock design settings are Integers rather than Booleans, so each can select among more
    ''' than two modes. A value of 0 is simply the field default until something assigns it.
    ''' </summary>
    Private ClockDesignInfo As Integer      ' 6/12時間表示、12時間表示
    Private ClockDesignSecond As Integer    ' 秒針の動き有無
    Private ClockDesignHandMotionH As Integer '短針の動き
    Private ClockDesignHandMotionM As Integer '長針の動き

    '** 色の指定 **
    Private ClockColorDefault As Boolean       'デフォルト
    ''' <summary>
    ''' There are eight scheme flags, and nothing in the type keeps them exclusive. Any code that
    ''' turns one on must turn the others off, or more than one scheme will read as active.
    ''' </summary>
    Private ClockColorBkDiamond As Boolean     '黒ダイヤ
    Private ClockColorMtCrystal As Boolean     '深緑の水晶
    Private ClockColorDeepForest As Boolean    '深緑の森
    Private ClockColorClassicYellow As Boolean 'クラシックイエロー
    Private ClockColorOceanBlue As Boolean     'オーシャンブルー
    Private ClockColorSweetPink As Boolean     'うまい棒ピンク
    Private ClockColorCustom As Boolean        'カスタム

    '** 色の指定 **
    Private clrClockShadow As Color        ' 時計の影色
    ''' <summary>
    ''' The color fields start as Color.Empty until assigned, and Color.Empty has zero alpha.
    ''' Drawing with an unset color therefore paints nothing rather than black.
    ''' </summary>
    Private clrClock As Color              ' 時計色
    Private clrClockBack As Color          ' 時計の背景色
    Private clrClockClrBack As Color       ' 時計の外枠色
    Private clrTimeInfoOther As Color      ' 時計の主に時間情報を表示ほか（主に数字・目盛）色
    Private clrHour As Color               ' 時針色
    ''' <summary>
    ''' The hour and minute hands each take two colors, a fill and an outline. This matches the In
    ''' and Out menu groups for Hour and Minute, while the second hand has a single color.
    ''' </summary>
    Private clrHourOut As Color            ' 時針黒枠色 
    Private clrMinute As Color             ' 分針色
    Private clrMinuteOut As Color          ' 分針黒枠色
    Private clrSecond As Color             ' 秒針色
    Private clrFace As Color               ' 文字盤の色
    ''' <summary>
    ''' This flag sits alongside the XML load and save menu items.
    ''' </summary>
    Private XMLAutoSave As Boolean         ' 自動保存するのか

    ''' <summary>
    ''' The moment-erase settings are split into a general Integer plus a Boolean and an Integer
    ''' time for each trigger: double-click and Ctrl-drag. Each trigger can therefore be switched
    ''' and timed independently.
    ''' </summary>
    Private MomentErase As Integer         'モーメント消し
    Private MomentEraseDoubleClick As Boolean 'モーメント消し(ダブルクリックコマンド)
    Private MomentEraseCtrlMove As Boolean 'モーメント消し(コントロールキー押押しながら移動)
    Private MomentEraseTimeDoubleClick As Integer 'モーメント消し(ダブルクリックコマンド)の時間
    Private MomentEraseTimeCtrlMove As Integer 'モーメント消し(コントロールキー押押しながら移動)の時間
    ''' <summary>
    ''' NowClockSize holds the size currently in effect. It is separate from ClockSizeDiffer, which
    ''' holds a size difference.
    ''' </summary>
    Private NowClockSize As Integer            '現在のサイズ
    ''' <summary>
    ''' This field and ShowTaskBarIcon both hold a taskbar-icon state. Keeping the configured value
    ''' apart from the live one lets the setting survive while the live state is temporarily
    ''' changed.
    ''' </summary>
    Private WorkShowTaskBarIcon As Boolean     '設定された時計のタスクバーアイコン表示有無
    ''' <summary>
    ''' This flag records whether the last click came from the tray icon, so later code can tell it
    ''' apart from a click on the form itself.
    ''' </summary>
    Private ClickFromTaskIcon As Boolean       'タスクバーアイコンからクリックされたか否か
#End Region

End Class
