Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないで下さい。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.pcb = New System.Windows.Forms.PictureBox
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.cmdForeFront = New System.Windows.Forms.MenuItem
        Me.cmdSkeleton = New System.Windows.Forms.MenuItem
        Me.cmdSkeletonNoing = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.cmdSkeletonStrong = New System.Windows.Forms.MenuItem
        Me.cmdSkeletonNormal = New System.Windows.Forms.MenuItem
        Me.cmdSkeletonLight = New System.Windows.Forms.MenuItem
        Me.cmdSkeletonMostLight = New System.Windows.Forms.MenuItem
        Me.cmdDesign = New System.Windows.Forms.MenuItem
        Me.cmdDesignInfo = New System.Windows.Forms.MenuItem
        Me.cmdDesignInfoDf = New System.Windows.Forms.MenuItem
        Me.cmdDesignInfoLn = New System.Windows.Forms.MenuItem
        Me.cmdDesignInfoOv = New System.Windows.Forms.MenuItem
        Me.cmdDesignInfoNum = New System.Windows.Forms.MenuItem
        Me.cmdDesignInfoCh = New System.Windows.Forms.MenuItem
        Me.cmdDesignInfoStar = New System.Windows.Forms.MenuItem
        Me.cmdDesignInfoZod = New System.Windows.Forms.MenuItem
        Me.cmdDesignInfoNo = New System.Windows.Forms.MenuItem
        Me.cmdDesignHandMotion = New System.Windows.Forms.MenuItem
        Me.cmdDesignHandMotionH = New System.Windows.Forms.MenuItem
        Me.cmdDesignHandMotionHFullA = New System.Windows.Forms.MenuItem
        Me.cmdDesignHandMotionHDig = New System.Windows.Forms.MenuItem
        Me.cmdDesignHandMotionM = New System.Windows.Forms.MenuItem
        Me.cmdDesignHandMotionMFullA = New System.Windows.Forms.MenuItem
        Me.cmdDesignHandMotionMDig = New System.Windows.Forms.MenuItem
        Me.cmdDesignSecond = New System.Windows.Forms.MenuItem
        Me.cmdDesignSecondDf = New System.Windows.Forms.MenuItem
        Me.cmdDesignSecondNo = New System.Windows.Forms.MenuItem
        Me.cmdColor = New System.Windows.Forms.MenuItem
        Me.cmdColorDefault = New System.Windows.Forms.MenuItem
        Me.cmdColorBkDiamond = New System.Windows.Forms.MenuItem
        Me.cmdColorMtCrystal = New System.Windows.Forms.MenuItem
        Me.cmdColorDeepForest = New System.Windows.Forms.MenuItem
        Me.cmdColorClassicYellow = New System.Windows.Forms.MenuItem
        Me.cmdColorOceanBlue = New System.Windows.Forms.MenuItem
        Me.cmdColorSweetPink = New System.Windows.Forms.MenuItem
        Me.cmdColorCustom = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.cmdColorClock = New System.Windows.Forms.MenuItem
        Me.cmdColorClockWh = New System.Windows.Forms.MenuItem
        Me.cmdColorClockBl = New System.Windows.Forms.MenuItem
        Me.cmdColorClockSl = New System.Windows.Forms.MenuItem
        Me.cmdColorClockGo = New System.Windows.Forms.MenuItem
        Me.cmdColorClockWo = New System.Windows.Forms.MenuItem
        Me.cmdColorClockOr = New System.Windows.Forms.MenuItem
        Me.cmdColorClockGr = New System.Windows.Forms.MenuItem
        Me.cmdColorClockSk = New System.Windows.Forms.MenuItem
        Me.cmdColorClockPi = New System.Windows.Forms.MenuItem
        Me.cmdColorBack = New System.Windows.Forms.MenuItem
        Me.cmdColorBackOut = New System.Windows.Forms.MenuItem
        Me.cmdColorBackOutWh = New System.Windows.Forms.MenuItem
        Me.cmdColorBackOutBl = New System.Windows.Forms.MenuItem
        Me.cmdColorBackOutSl = New System.Windows.Forms.MenuItem
        Me.cmdColorBackOutGo = New System.Windows.Forms.MenuItem
        Me.cmdColorBackOutWo = New System.Windows.Forms.MenuItem
        Me.cmdColorBackOutOr = New System.Windows.Forms.MenuItem
        Me.cmdColorBackOutGr = New System.Windows.Forms.MenuItem
        Me.cmdColorBackOutSk = New System.Windows.Forms.MenuItem
        Me.cmdColorBackOutPi = New System.Windows.Forms.MenuItem
        Me.cmdColorBackIn = New System.Windows.Forms.MenuItem
        Me.cmdColorBackWh = New System.Windows.Forms.MenuItem
        Me.cmdColorBackBl = New System.Windows.Forms.MenuItem
        Me.cmdColorBackSl = New System.Windows.Forms.MenuItem
        Me.cmdColorBackGo = New System.Windows.Forms.MenuItem
        Me.cmdColorBackWo = New System.Windows.Forms.MenuItem
        Me.cmdColorBackOr = New System.Windows.Forms.MenuItem
        Me.cmdColorBackGr = New System.Windows.Forms.MenuItem
        Me.cmdColorBackSk = New System.Windows.Forms.MenuItem
        Me.cmdColorBackPi = New System.Windows.Forms.MenuItem
        Me.cmdColorInfo = New System.Windows.Forms.MenuItem
        Me.cmdColorInfoWh = New System.Windows.Forms.MenuItem
        Me.cmdColorInfoBl = New System.Windows.Forms.MenuItem
        Me.cmdColorInfoSl = New System.Windows.Forms.MenuItem
        Me.cmdColorInfoGo = New System.Windows.Forms.MenuItem
        Me.cmdColorInfoOr = New System.Windows.Forms.MenuItem
        Me.cmdColorInfoGr = New System.Windows.Forms.MenuItem
        Me.cmdColorInfoSk = New System.Windows.Forms.MenuItem
        Me.cmdColorInfoPi = New System.Windows.Forms.MenuItem
        Me.cmdColorHour = New System.Windows.Forms.MenuItem
        Me.cmdColorHourOut = New System.Windows.Forms.MenuItem
        Me.cmdColorHourOutWh = New System.Windows.Forms.MenuItem
        Me.cmdColorHourOutBl = New System.Windows.Forms.MenuItem
        Me.cmdColorHourOutSl = New System.Windows.Forms.MenuItem
        Me.cmdColorHourOutGo = New System.Windows.Forms.MenuItem
        Me.cmdColorHourOutOr = New System.Windows.Forms.MenuItem
        Me.cmdColorHourOutGr = New System.Windows.Forms.MenuItem
        Me.cmdColorHourOutSk = New System.Windows.Forms.MenuItem
        Me.cmdColorHourOutPi = New System.Windows.Forms.MenuItem
        Me.cmdColorHourIn = New System.Windows.Forms.MenuItem
        Me.cmdColorHourInWh = New System.Windows.Forms.MenuItem
        Me.cmdColorHourInBl = New System.Windows.Forms.MenuItem
        Me.cmdColorHourInSl = New System.Windows.Forms.MenuItem
        Me.cmdColorHourInGo = New System.Windows.Forms.MenuItem
        Me.cmdColorHourInOr = New System.Windows.Forms.MenuItem
        Me.cmdColorHourInGr = New System.Windows.Forms.MenuItem
        Me.cmdColorHourInSk = New System.Windows.Forms.MenuItem
        Me.cmdColorHourInPi = New System.Windows.Forms.MenuItem
        Me.cmdColorMinute = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteOut = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteOutWh = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteOutBl = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteOutSl = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteOutGo = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteOutOr = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteOutGr = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteOutSk = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteOutPi = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteIn = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteInWh = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteInBl = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteInSl = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteInGo = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteInOr = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteInGr = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteInSk = New System.Windows.Forms.MenuItem
        Me.cmdColorMinuteInPi = New System.Windows.Forms.MenuItem
        Me.cmdColorSecond = New System.Windows.Forms.MenuItem
        Me.cmdColorSecondWh = New System.Windows.Forms.MenuItem
        Me.cmdColorSecondBl = New System.Windows.Forms.MenuItem
        Me.cmdColorSecondSl = New System.Windows.Forms.MenuItem
        Me.cmdColorSecondGo = New System.Windows.Forms.MenuItem
        Me.cmdColorSecondRe = New System.Windows.Forms.MenuItem
        Me.cmdColorSecondGr = New System.Windows.Forms.MenuItem
        Me.cmdColorSecondSk = New System.Windows.Forms.MenuItem
        Me.cmdColorSecondPi = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.cmdColorCustomSave = New System.Windows.Forms.MenuItem
        Me.Csize = New System.Windows.Forms.MenuItem
        Me.Csize40 = New System.Windows.Forms.MenuItem
        Me.Csize35 = New System.Windows.Forms.MenuItem
        Me.Csize30 = New System.Windows.Forms.MenuItem
        Me.Csize25 = New System.Windows.Forms.MenuItem
        Me.Csize20 = New System.Windows.Forms.MenuItem
        Me.cmdShowFix = New System.Windows.Forms.MenuItem
        Me.cmdShowFixOff = New System.Windows.Forms.MenuItem
        Me.cmdShowFixOn = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.cmdShowFixLeftUp = New System.Windows.Forms.MenuItem
        Me.cmdShowFixRightUp = New System.Windows.Forms.MenuItem
        Me.cmdShowFixLeftDown = New System.Windows.Forms.MenuItem
        Me.cmdShowFixRightDown = New System.Windows.Forms.MenuItem
        Me.cmdShowFace = New System.Windows.Forms.MenuItem
        Me.cmdShowFaceOn = New System.Windows.Forms.MenuItem
        Me.cmdShowFaceOff = New System.Windows.Forms.MenuItem
        Me.cmdMomentDel = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelInTask = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelOn = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelAni = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelOff = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelDbl = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelCtrl = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTime = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeDbl = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeDbl01 = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeDbl03 = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeDbl05 = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeDbl07 = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeDbl10 = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeDbl30 = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeDbl60 = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeCtrl = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeCtrl01 = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeCtrl03 = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeCtrl05 = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeCtrl07 = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeCtrl10 = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeCtrl30 = New System.Windows.Forms.MenuItem
        Me.cmdMomentDelTimeCtrl60 = New System.Windows.Forms.MenuItem
        Me.cmdTaskBar = New System.Windows.Forms.MenuItem
        Me.cmdTaskBarIcon = New System.Windows.Forms.MenuItem
        Me.cmdXml = New System.Windows.Forms.MenuItem
        Me.cmdXmlAutoSave = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.cmdXmlSave = New System.Windows.Forms.MenuItem
        Me.cmdXmlLoad = New System.Windows.Forms.MenuItem
        Me.cmdHomepage = New System.Windows.Forms.MenuItem
        Me.cmdVersion = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.cmdQuit = New System.Windows.Forms.MenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DesiNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.NotifyContext = New System.Windows.Forms.ContextMenu
        Me.NotifyCmdEnd = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'pcb
        '
        Me.pcb.BackColor = System.Drawing.Color.White
        Me.pcb.ContextMenu = Me.ContextMenu1
        Me.pcb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pcb.Location = New System.Drawing.Point(0, 0)
        Me.pcb.Name = "pcb"
        Me.pcb.Size = New System.Drawing.Size(400, 400)
        Me.pcb.TabIndex = 0
        Me.pcb.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pcb, "右クリックでメニュー一覧")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdForeFront, Me.cmdSkeleton, Me.cmdDesign, Me.cmdColor, Me.Csize, Me.cmdShowFix, Me.cmdShowFace, Me.cmdMomentDel, Me.cmdTaskBar, Me.cmdXml, Me.cmdHomepage, Me.cmdVersion, Me.MenuItem1, Me.cmdQuit})
        '
        'cmdForeFront
        '
        Me.cmdForeFront.Checked = True
        Me.cmdForeFront.Index = 0
        Me.cmdForeFront.RadioCheck = True
        Me.cmdForeFront.Text = "最前面表示"
        '
        'cmdSkeleton
        '
        Me.cmdSkeleton.Index = 1
        Me.cmdSkeleton.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdSkeletonNoing, Me.MenuItem3, Me.cmdSkeletonStrong, Me.cmdSkeletonNormal, Me.cmdSkeletonLight, Me.cmdSkeletonMostLight})
        Me.cmdSkeleton.Text = "半透明度"
        '
        'cmdSkeletonNoing
        '
        Me.cmdSkeletonNoing.Checked = True
        Me.cmdSkeletonNoing.Index = 0
        Me.cmdSkeletonNoing.Text = "な　し"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'cmdSkeletonStrong
        '
        Me.cmdSkeletonStrong.Index = 2
        Me.cmdSkeletonStrong.Text = "半透明（濃い）"
        '
        'cmdSkeletonNormal
        '
        Me.cmdSkeletonNormal.Index = 3
        Me.cmdSkeletonNormal.Text = "半透明（普通）"
        '
        'cmdSkeletonLight
        '
        Me.cmdSkeletonLight.Index = 4
        Me.cmdSkeletonLight.Text = "半透明（薄い）"
        '
        'cmdSkeletonMostLight
        '
        Me.cmdSkeletonMostLight.Index = 5
        Me.cmdSkeletonMostLight.Text = "半透明（最薄）"
        '
        'cmdDesign
        '
        Me.cmdDesign.Index = 2
        Me.cmdDesign.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdDesignInfo, Me.cmdDesignHandMotion, Me.cmdDesignSecond})
        Me.cmdDesign.Text = "デザイン"
        '
        'cmdDesignInfo
        '
        Me.cmdDesignInfo.Index = 0
        Me.cmdDesignInfo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdDesignInfoDf, Me.cmdDesignInfoLn, Me.cmdDesignInfoOv, Me.cmdDesignInfoNum, Me.cmdDesignInfoCh, Me.cmdDesignInfoStar, Me.cmdDesignInfoZod, Me.cmdDesignInfoNo})
        Me.cmdDesignInfo.Text = "文字盤"
        '
        'cmdDesignInfoDf
        '
        Me.cmdDesignInfoDf.Checked = True
        Me.cmdDesignInfoDf.Index = 0
        Me.cmdDesignInfoDf.Text = "デフォルト"
        '
        'cmdDesignInfoLn
        '
        Me.cmdDesignInfoLn.Index = 1
        Me.cmdDesignInfoLn.Text = "線"
        '
        'cmdDesignInfoOv
        '
        Me.cmdDesignInfoOv.Index = 2
        Me.cmdDesignInfoOv.Text = "楕　円"
        '
        'cmdDesignInfoNum
        '
        Me.cmdDesignInfoNum.Index = 3
        Me.cmdDesignInfoNum.Text = "数　字"
        '
        'cmdDesignInfoCh
        '
        Me.cmdDesignInfoCh.Index = 4
        Me.cmdDesignInfoCh.Text = "ローマ数字"
        '
        'cmdDesignInfoStar
        '
        Me.cmdDesignInfoStar.Index = 5
        Me.cmdDesignInfoStar.Text = "星　座"
        '
        'cmdDesignInfoZod
        '
        Me.cmdDesignInfoZod.Index = 6
        Me.cmdDesignInfoZod.Text = "干　支"
        '
        'cmdDesignInfoNo
        '
        Me.cmdDesignInfoNo.Index = 7
        Me.cmdDesignInfoNo.Text = "な　し"
        '
        'cmdDesignHandMotion
        '
        Me.cmdDesignHandMotion.Index = 1
        Me.cmdDesignHandMotion.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdDesignHandMotionH, Me.cmdDesignHandMotionM})
        Me.cmdDesignHandMotion.Text = "針の動き"
        '
        'cmdDesignHandMotionH
        '
        Me.cmdDesignHandMotionH.Index = 0
        Me.cmdDesignHandMotionH.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdDesignHandMotionHFullA, Me.cmdDesignHandMotionHDig})
        Me.cmdDesignHandMotionH.Text = "時　針"
        '
        'cmdDesignHandMotionHFullA
        '
        Me.cmdDesignHandMotionHFullA.Checked = True
        Me.cmdDesignHandMotionHFullA.Index = 0
        Me.cmdDesignHandMotionHFullA.Text = "完全アナログ"
        '
        'cmdDesignHandMotionHDig
        '
        Me.cmdDesignHandMotionHDig.Index = 1
        Me.cmdDesignHandMotionHDig.Text = "デジタル風"
        '
        'cmdDesignHandMotionM
        '
        Me.cmdDesignHandMotionM.Index = 1
        Me.cmdDesignHandMotionM.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdDesignHandMotionMFullA, Me.cmdDesignHandMotionMDig})
        Me.cmdDesignHandMotionM.Text = "分　針"
        '
        'cmdDesignHandMotionMFullA
        '
        Me.cmdDesignHandMotionMFullA.Checked = True
        Me.cmdDesignHandMotionMFullA.Index = 0
        Me.cmdDesignHandMotionMFullA.Text = "完全アナログ"
        '
        'cmdDesignHandMotionMDig
        '
        Me.cmdDesignHandMotionMDig.Index = 1
        Me.cmdDesignHandMotionMDig.Text = "デジタル風"
        '
        'cmdDesignSecond
        '
        Me.cmdDesignSecond.Index = 2
        Me.cmdDesignSecond.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdDesignSecondDf, Me.cmdDesignSecondNo})
        Me.cmdDesignSecond.Text = "秒　針"
        '
        'cmdDesignSecondDf
        '
        Me.cmdDesignSecondDf.Checked = True
        Me.cmdDesignSecondDf.Index = 0
        Me.cmdDesignSecondDf.Text = "あ　り"
        '
        'cmdDesignSecondNo
        '
        Me.cmdDesignSecondNo.Index = 1
        Me.cmdDesignSecondNo.Text = "な　し"
        '
        'cmdColor
        '
        Me.cmdColor.Index = 3
        Me.cmdColor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdColorDefault, Me.cmdColorBkDiamond, Me.cmdColorMtCrystal, Me.cmdColorDeepForest, Me.cmdColorClassicYellow, Me.cmdColorOceanBlue, Me.cmdColorSweetPink, Me.cmdColorCustom, Me.MenuItem5, Me.cmdColorClock, Me.cmdColorBack, Me.cmdColorInfo, Me.cmdColorHour, Me.cmdColorMinute, Me.cmdColorSecond, Me.MenuItem9, Me.cmdColorCustomSave})
        Me.cmdColor.Text = "色設定"
        '
        'cmdColorDefault
        '
        Me.cmdColorDefault.Checked = True
        Me.cmdColorDefault.Index = 0
        Me.cmdColorDefault.Text = "デフォルト"
        '
        'cmdColorBkDiamond
        '
        Me.cmdColorBkDiamond.Index = 1
        Me.cmdColorBkDiamond.Text = "ブラック ダイヤモンド"
        '
        'cmdColorMtCrystal
        '
        Me.cmdColorMtCrystal.Index = 2
        Me.cmdColorMtCrystal.Text = "メタリック クリスタル"
        '
        'cmdColorDeepForest
        '
        Me.cmdColorDeepForest.Index = 3
        Me.cmdColorDeepForest.Text = "ディープ フォレスト"
        '
        'cmdColorClassicYellow
        '
        Me.cmdColorClassicYellow.Index = 4
        Me.cmdColorClassicYellow.Text = "クラシック イエロー"
        '
        'cmdColorOceanBlue
        '
        Me.cmdColorOceanBlue.Index = 5
        Me.cmdColorOceanBlue.Text = "オーシャン ブルー"
        '
        'cmdColorSweetPink
        '
        Me.cmdColorSweetPink.Index = 6
        Me.cmdColorSweetPink.Text = "スウィート ピンク"
        '
        'cmdColorCustom
        '
        Me.cmdColorCustom.Index = 7
        Me.cmdColorCustom.Text = "オリジナルテーマ"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 8
        Me.MenuItem5.Text = "-"
        '
        'cmdColorClock
        '
        Me.cmdColorClock.Index = 9
        Me.cmdColorClock.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdColorClockWh, Me.cmdColorClockBl, Me.cmdColorClockSl, Me.cmdColorClockGo, Me.cmdColorClockWo, Me.cmdColorClockOr, Me.cmdColorClockGr, Me.cmdColorClockSk, Me.cmdColorClockPi})
        Me.cmdColorClock.Text = "本　体"
        '
        'cmdColorClockWh
        '
        Me.cmdColorClockWh.Index = 0
        Me.cmdColorClockWh.Text = "ホワイト"
        '
        'cmdColorClockBl
        '
        Me.cmdColorClockBl.Index = 1
        Me.cmdColorClockBl.Text = "ブラック"
        '
        'cmdColorClockSl
        '
        Me.cmdColorClockSl.Index = 2
        Me.cmdColorClockSl.Text = "シルバー"
        '
        'cmdColorClockGo
        '
        Me.cmdColorClockGo.Index = 3
        Me.cmdColorClockGo.Text = "ゴールド"
        '
        'cmdColorClockWo
        '
        Me.cmdColorClockWo.Index = 4
        Me.cmdColorClockWo.Text = "バーリーウッド"
        '
        'cmdColorClockOr
        '
        Me.cmdColorClockOr.Index = 5
        Me.cmdColorClockOr.Text = "オレンジ"
        '
        'cmdColorClockGr
        '
        Me.cmdColorClockGr.Index = 6
        Me.cmdColorClockGr.Text = "ライトグリーン"
        '
        'cmdColorClockSk
        '
        Me.cmdColorClockSk.Index = 7
        Me.cmdColorClockSk.Text = "スカイブルー"
        '
        'cmdColorClockPi
        '
        Me.cmdColorClockPi.Index = 8
        Me.cmdColorClockPi.Text = "ピンク"
        '
        'cmdColorBack
        '
        Me.cmdColorBack.Index = 10
        Me.cmdColorBack.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdColorBackOut, Me.cmdColorBackIn})
        Me.cmdColorBack.Text = "背　景"
        '
        'cmdColorBackOut
        '
        Me.cmdColorBackOut.Index = 0
        Me.cmdColorBackOut.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdColorBackOutWh, Me.cmdColorBackOutBl, Me.cmdColorBackOutSl, Me.cmdColorBackOutGo, Me.cmdColorBackOutWo, Me.cmdColorBackOutOr, Me.cmdColorBackOutGr, Me.cmdColorBackOutSk, Me.cmdColorBackOutPi})
        Me.cmdColorBackOut.Text = "外　部"
        '
        'cmdColorBackOutWh
        '
        Me.cmdColorBackOutWh.Index = 0
        Me.cmdColorBackOutWh.Text = "ホワイト"
        '
        'cmdColorBackOutBl
        '
        Me.cmdColorBackOutBl.Index = 1
        Me.cmdColorBackOutBl.Text = "ブラック"
        '
        'cmdColorBackOutSl
        '
        Me.cmdColorBackOutSl.Index = 2
        Me.cmdColorBackOutSl.Text = "シルバー"
        '
        'cmdColorBackOutGo
        '
        Me.cmdColorBackOutGo.Index = 3
        Me.cmdColorBackOutGo.Text = "ゴールド"
        '
        'cmdColorBackOutWo
        '
        Me.cmdColorBackOutWo.Index = 4
        Me.cmdColorBackOutWo.Text = "バーリーウッド"
        '
        'cmdColorBackOutOr
        '
        Me.cmdColorBackOutOr.Index = 5
        Me.cmdColorBackOutOr.Text = "オレンジ"
        '
        'cmdColorBackOutGr
        '
        Me.cmdColorBackOutGr.Index = 6
        Me.cmdColorBackOutGr.Text = "ライトグリーン"
        '
        'cmdColorBackOutSk
        '
        Me.cmdColorBackOutSk.Index = 7
        Me.cmdColorBackOutSk.Text = "スカイブルー"
        '
        'cmdColorBackOutPi
        '
        Me.cmdColorBackOutPi.Index = 8
        Me.cmdColorBackOutPi.Text = "ピンク"
        '
        'cmdColorBackIn
        '
        Me.cmdColorBackIn.Index = 1
        Me.cmdColorBackIn.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdColorBackWh, Me.cmdColorBackBl, Me.cmdColorBackSl, Me.cmdColorBackGo, Me.cmdColorBackWo, Me.cmdColorBackOr, Me.cmdColorBackGr, Me.cmdColorBackSk, Me.cmdColorBackPi})
        Me.cmdColorBackIn.Text = "内　部"
        '
        'cmdColorBackWh
        '
        Me.cmdColorBackWh.Index = 0
        Me.cmdColorBackWh.Text = "ホワイト"
        '
        'cmdColorBackBl
        '
        Me.cmdColorBackBl.Index = 1
        Me.cmdColorBackBl.Text = "ブラック"
        '
        'cmdColorBackSl
        '
        Me.cmdColorBackSl.Index = 2
        Me.cmdColorBackSl.Text = "シルバー"
        '
        'cmdColorBackGo
        '
        Me.cmdColorBackGo.Index = 3
        Me.cmdColorBackGo.Text = "ゴールド"
        '
        'cmdColorBackWo
        '
        Me.cmdColorBackWo.Index = 4
        Me.cmdColorBackWo.Text = "バーリーウッド"
        '
        'cmdColorBackOr
        '
        Me.cmdColorBackOr.Index = 5
        Me.cmdColorBackOr.Text = "オレンジ"
        '
        'cmdColorBackGr
        '
        Me.cmdColorBackGr.Index = 6
        Me.cmdColorBackGr.Text = "ライトグリーン"
        '
        'cmdColorBackSk
        '
        Me.cmdColorBackSk.Index = 7
        Me.cmdColorBackSk.Text = "スカイブルー"
        '
        'cmdColorBackPi
        '
        Me.cmdColorBackPi.Index = 8
        Me.cmdColorBackPi.Text = "ピンク"
        '
        'cmdColorInfo
        '
        Me.cmdColorInfo.Index = 11
        Me.cmdColorInfo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdColorInfoWh, Me.cmdColorInfoBl, Me.cmdColorInfoSl, Me.cmdColorInfoGo, Me.cmdColorInfoOr, Me.cmdColorInfoGr, Me.cmdColorInfoSk, Me.cmdColorInfoPi})
        Me.cmdColorInfo.Text = "文　字"
        '
        'cmdColorInfoWh
        '
        Me.cmdColorInfoWh.Index = 0
        Me.cmdColorInfoWh.Text = "ホワイト"
        '
        'cmdColorInfoBl
        '
        Me.cmdColorInfoBl.Index = 1
        Me.cmdColorInfoBl.Text = "ブラック"
        '
        'cmdColorInfoSl
        '
        Me.cmdColorInfoSl.Index = 2
        Me.cmdColorInfoSl.Text = "シルバー"
        '
        'cmdColorInfoGo
        '
        Me.cmdColorInfoGo.Index = 3
        Me.cmdColorInfoGo.Text = "ゴールド"
        '
        'cmdColorInfoOr
        '
        Me.cmdColorInfoOr.Index = 4
        Me.cmdColorInfoOr.Text = "オレンジ"
        '
        'cmdColorInfoGr
        '
        Me.cmdColorInfoGr.Index = 5
        Me.cmdColorInfoGr.Text = "ライムグリーン"
        '
        'cmdColorInfoSk
        '
        Me.cmdColorInfoSk.Index = 6
        Me.cmdColorInfoSk.Text = "スカイブルー"
        '
        'cmdColorInfoPi
        '
        Me.cmdColorInfoPi.Index = 7
        Me.cmdColorInfoPi.Text = "ピンク"
        '
        'cmdColorHour
        '
        Me.cmdColorHour.Index = 12
        Me.cmdColorHour.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdColorHourOut, Me.cmdColorHourIn})
        Me.cmdColorHour.Text = "時　針"
        '
        'cmdColorHourOut
        '
        Me.cmdColorHourOut.Index = 0
        Me.cmdColorHourOut.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdColorHourOutWh, Me.cmdColorHourOutBl, Me.cmdColorHourOutSl, Me.cmdColorHourOutGo, Me.cmdColorHourOutOr, Me.cmdColorHourOutGr, Me.cmdColorHourOutSk, Me.cmdColorHourOutPi})
        Me.cmdColorHourOut.Text = "外　部"
        '
        'cmdColorHourOutWh
        '
        Me.cmdColorHourOutWh.Index = 0
        Me.cmdColorHourOutWh.Text = "ホワイト"
        '
        'cmdColorHourOutBl
        '
        Me.cmdColorHourOutBl.Index = 1
        Me.cmdColorHourOutBl.Text = "ブラック"
        '
        'cmdColorHourOutSl
        '
        Me.cmdColorHourOutSl.Index = 2
        Me.cmdColorHourOutSl.Text = "シルバー"
        '
        'cmdColorHourOutGo
        '
        Me.cmdColorHourOutGo.Index = 3
        Me.cmdColorHourOutGo.Text = "ゴールド"
        '
        'cmdColorHourOutOr
        '
        Me.cmdColorHourOutOr.Index = 4
        Me.cmdColorHourOutOr.Text = "オレンジ"
        '
        'cmdColorHourOutGr
        '
        Me.cmdColorHourOutGr.Index = 5
        Me.cmdColorHourOutGr.Text = "ライトグリーン"
        '
        'cmdColorHourOutSk
        '
        Me.cmdColorHourOutSk.Index = 6
        Me.cmdColorHourOutSk.Text = "スカイブルー"
        '
        'cmdColorHourOutPi
        '
        Me.cmdColorHourOutPi.Index = 7
        Me.cmdColorHourOutPi.Text = "ピンク"
        '
        'cmdColorHourIn
        '
        Me.cmdColorHourIn.Index = 1
        Me.cmdColorHourIn.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdColorHourInWh, Me.cmdColorHourInBl, Me.cmdColorHourInSl, Me.cmdColorHourInGo, Me.cmdColorHourInOr, Me.cmdColorHourInGr, Me.cmdColorHourInSk, Me.cmdColorHourInPi})
        Me.cmdColorHourIn.Text = "内　部"
        '
        'cmdColorHourInWh
        '
        Me.cmdColorHourInWh.Index = 0
        Me.cmdColorHourInWh.Text = "ホワイト"
        '
        'cmdColorHourInBl
        '
        Me.cmdColorHourInBl.Index = 1
        Me.cmdColorHourInBl.Text = "ブラック"
        '
        'cmdColorHourInSl
        '
        Me.cmdColorHourInSl.Index = 2
        Me.cmdColorHourInSl.Text = "シルバー"
        '
        'cmdColorHourInGo
        '
        Me.cmdColorHourInGo.Index = 3
        Me.cmdColorHourInGo.Text = "ゴールド"
        '
        'cmdColorHourInOr
        '
        Me.cmdColorHourInOr.Index = 4
        Me.cmdColorHourInOr.Text = "オレンジ"
        '
        'cmdColorHourInGr
        '
        Me.cmdColorHourInGr.Index = 5
        Me.cmdColorHourInGr.Text = "ライトグリーン"
        '
        'cmdColorHourInSk
        '
        Me.cmdColorHourInSk.Index = 6
        Me.cmdColorHourInSk.Text = "スカイブルー"
        '
        'cmdColorHourInPi
        '
        Me.cmdColorHourInPi.Index = 7
        Me.cmdColorHourInPi.Text = "ピンク"
        '
        'cmdColorMinute
        '
        Me.cmdColorMinute.Index = 13
        Me.cmdColorMinute.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdColorMinuteOut, Me.cmdColorMinuteIn})
        Me.cmdColorMinute.Text = "分　針"
        '
        'cmdColorMinuteOut
        '
        Me.cmdColorMinuteOut.Index = 0
        Me.cmdColorMinuteOut.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdColorMinuteOutWh, Me.cmdColorMinuteOutBl, Me.cmdColorMinuteOutSl, Me.cmdColorMinuteOutGo, Me.cmdColorMinuteOutOr, Me.cmdColorMinuteOutGr, Me.cmdColorMinuteOutSk, Me.cmdColorMinuteOutPi})
        Me.cmdColorMinuteOut.Text = "外　部"
        '
        'cmdColorMinuteOutWh
        '
        Me.cmdColorMinuteOutWh.Index = 0
        Me.cmdColorMinuteOutWh.Text = "ホワイト"
        '
        'cmdColorMinuteOutBl
        '
        Me.cmdColorMinuteOutBl.Index = 1
        Me.cmdColorMinuteOutBl.Text = "ブラック"
        '
        'cmdColorMinuteOutSl
        '
        Me.cmdColorMinuteOutSl.Index = 2
        Me.cmdColorMinuteOutSl.Text = "シルバー"
        '
        'cmdColorMinuteOutGo
        '
        Me.cmdColorMinuteOutGo.Index = 3
        Me.cmdColorMinuteOutGo.Text = "ゴールド"
        '
        'cmdColorMinuteOutOr
        '
        Me.cmdColorMinuteOutOr.Index = 4
        Me.cmdColorMinuteOutOr.Text = "オレンジ"
        '
        'cmdColorMinuteOutGr
        '
        Me.cmdColorMinuteOutGr.Index = 5
        Me.cmdColorMinuteOutGr.Text = "ライトグリーン"
        '
        'cmdColorMinuteOutSk
        '
        Me.cmdColorMinuteOutSk.Index = 6
        Me.cmdColorMinuteOutSk.Text = "スカイブルー"
        '
        'cmdColorMinuteOutPi
        '
        Me.cmdColorMinuteOutPi.Index = 7
        Me.cmdColorMinuteOutPi.Text = "ピンク"
        '
        'cmdColorMinuteIn
        '
        Me.cmdColorMinuteIn.Index = 1
        Me.cmdColorMinuteIn.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdColorMinuteInWh, Me.cmdColorMinuteInBl, Me.cmdColorMinuteInSl, Me.cmdColorMinuteInGo, Me.cmdColorMinuteInOr, Me.cmdColorMinuteInGr, Me.cmdColorMinuteInSk, Me.cmdColorMinuteInPi})
        Me.cmdColorMinuteIn.Text = "内　部"
        '
        'cmdColorMinuteInWh
        '
        Me.cmdColorMinuteInWh.Index = 0
        Me.cmdColorMinuteInWh.Text = "ホワイト"
        '
        'cmdColorMinuteInBl
        '
        Me.cmdColorMinuteInBl.Index = 1
        Me.cmdColorMinuteInBl.Text = "ブラック"
        '
        'cmdColorMinuteInSl
        '
        Me.cmdColorMinuteInSl.Index = 2
        Me.cmdColorMinuteInSl.Text = "シルバー"
        '
        'cmdColorMinuteInGo
        '
        Me.cmdColorMinuteInGo.Index = 3
        Me.cmdColorMinuteInGo.Text = "ゴールド"
        '
        'cmdColorMinuteInOr
        '
        Me.cmdColorMinuteInOr.Index = 4
        Me.cmdColorMinuteInOr.Text = "オレンジ"
        '
        'cmdColorMinuteInGr
        '
        Me.cmdColorMinuteInGr.Index = 5
        Me.cmdColorMinuteInGr.Text = "ライトグリーン"
        '
        'cmdColorMinuteInSk
        '
        Me.cmdColorMinuteInSk.Index = 6
        Me.cmdColorMinuteInSk.Text = "スカイブルー"
        '
        'cmdColorMinuteInPi
        '
        Me.cmdColorMinuteInPi.Index = 7
        Me.cmdColorMinuteInPi.Text = "ピンク"
        '
        'cmdColorSecond
        '
        Me.cmdColorSecond.Index = 14
        Me.cmdColorSecond.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdColorSecondWh, Me.cmdColorSecondBl, Me.cmdColorSecondSl, Me.cmdColorSecondGo, Me.cmdColorSecondRe, Me.cmdColorSecondGr, Me.cmdColorSecondSk, Me.cmdColorSecondPi})
        Me.cmdColorSecond.Text = "秒　針"
        '
        'cmdColorSecondWh
        '
        Me.cmdColorSecondWh.Index = 0
        Me.cmdColorSecondWh.Text = "ホワイト"
        '
        'cmdColorSecondBl
        '
        Me.cmdColorSecondBl.Index = 1
        Me.cmdColorSecondBl.Text = "ブラック"
        '
        'cmdColorSecondSl
        '
        Me.cmdColorSecondSl.Index = 2
        Me.cmdColorSecondSl.Text = "シルバー"
        '
        'cmdColorSecondGo
        '
        Me.cmdColorSecondGo.Index = 3
        Me.cmdColorSecondGo.Text = "ゴールド"
        '
        'cmdColorSecondRe
        '
        Me.cmdColorSecondRe.Index = 4
        Me.cmdColorSecondRe.Text = "レッド"
        '
        'cmdColorSecondGr
        '
        Me.cmdColorSecondGr.Index = 5
        Me.cmdColorSecondGr.Text = "ライトグリーン"
        '
        'cmdColorSecondSk
        '
        Me.cmdColorSecondSk.Index = 6
        Me.cmdColorSecondSk.Text = "スカイブルー"
        '
        'cmdColorSecondPi
        '
        Me.cmdColorSecondPi.Index = 7
        Me.cmdColorSecondPi.Text = "ピンク"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 15
        Me.MenuItem9.Text = "-"
        '
        'cmdColorCustomSave
        '
        Me.cmdColorCustomSave.Index = 16
        Me.cmdColorCustomSave.Text = "オリジナルテーマの保存"
        '
        'Csize
        '
        Me.Csize.Index = 4
        Me.Csize.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Csize40, Me.Csize35, Me.Csize30, Me.Csize25, Me.Csize20})
        Me.Csize.Text = "サイズ"
        '
        'Csize40
        '
        Me.Csize40.Checked = True
        Me.Csize40.Index = 0
        Me.Csize40.Text = "400 pixels"
        '
        'Csize35
        '
        Me.Csize35.Index = 1
        Me.Csize35.Text = "350 pixels"
        '
        'Csize30
        '
        Me.Csize30.Index = 2
        Me.Csize30.Text = "300 pixels"
        '
        'Csize25
        '
        Me.Csize25.Index = 3
        Me.Csize25.Text = "250 pixels"
        '
        'Csize20
        '
        Me.Csize20.Index = 4
        Me.Csize20.Text = "200 pixels"
        '
        'cmdShowFix
        '
        Me.cmdShowFix.Index = 5
        Me.cmdShowFix.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdShowFixOff, Me.cmdShowFixOn, Me.MenuItem2, Me.cmdShowFixLeftUp, Me.cmdShowFixRightUp, Me.cmdShowFixLeftDown, Me.cmdShowFixRightDown})
        Me.cmdShowFix.Text = "表示場所"
        '
        'cmdShowFixOff
        '
        Me.cmdShowFixOff.Checked = True
        Me.cmdShowFixOff.Index = 0
        Me.cmdShowFixOff.Text = "自　由"
        '
        'cmdShowFixOn
        '
        Me.cmdShowFixOn.Index = 1
        Me.cmdShowFixOn.Text = "固　定"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "-"
        '
        'cmdShowFixLeftUp
        '
        Me.cmdShowFixLeftUp.Index = 3
        Me.cmdShowFixLeftUp.Text = "左上固定"
        '
        'cmdShowFixRightUp
        '
        Me.cmdShowFixRightUp.Index = 4
        Me.cmdShowFixRightUp.Text = "右上固定"
        '
        'cmdShowFixLeftDown
        '
        Me.cmdShowFixLeftDown.Index = 5
        Me.cmdShowFixLeftDown.Text = "左下固定"
        '
        'cmdShowFixRightDown
        '
        Me.cmdShowFixRightDown.Index = 6
        Me.cmdShowFixRightDown.Text = "右下固定"
        '
        'cmdShowFace
        '
        Me.cmdShowFace.Index = 6
        Me.cmdShowFace.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdShowFaceOn, Me.cmdShowFaceOff})
        Me.cmdShowFace.Text = "顔表示"
        '
        'cmdShowFaceOn
        '
        Me.cmdShowFaceOn.Checked = True
        Me.cmdShowFaceOn.Index = 0
        Me.cmdShowFaceOn.Text = "あ　り"
        '
        'cmdShowFaceOff
        '
        Me.cmdShowFaceOff.Index = 1
        Me.cmdShowFaceOff.Text = "な　し"
        '
        'cmdMomentDel
        '
        Me.cmdMomentDel.Index = 7
        Me.cmdMomentDel.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdMomentDelInTask, Me.cmdMomentDelOn, Me.cmdMomentDelAni, Me.cmdMomentDelOff, Me.MenuItem6, Me.cmdMomentDelDbl, Me.cmdMomentDelCtrl, Me.cmdMomentDelTime})
        Me.cmdMomentDel.Text = "一時消去"
        '
        'cmdMomentDelInTask
        '
        Me.cmdMomentDelInTask.Checked = True
        Me.cmdMomentDelInTask.Index = 0
        Me.cmdMomentDelInTask.Text = "タスク トレイに入れる"
        '
        'cmdMomentDelOn
        '
        Me.cmdMomentDelOn.Index = 1
        Me.cmdMomentDelOn.Text = "瞬　時"
        '
        'cmdMomentDelAni
        '
        Me.cmdMomentDelAni.Index = 2
        Me.cmdMomentDelAni.Text = "アニメーション"
        '
        'cmdMomentDelOff
        '
        Me.cmdMomentDelOff.Index = 3
        Me.cmdMomentDelOff.Text = "な　し"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = "-"
        '
        'cmdMomentDelDbl
        '
        Me.cmdMomentDelDbl.Index = 5
        Me.cmdMomentDelDbl.RadioCheck = True
        Me.cmdMomentDelDbl.Text = "ダブルクリック"
        '
        'cmdMomentDelCtrl
        '
        Me.cmdMomentDelCtrl.Index = 6
        Me.cmdMomentDelCtrl.RadioCheck = True
        Me.cmdMomentDelCtrl.Text = "Ctrl + マウス"
        '
        'cmdMomentDelTime
        '
        Me.cmdMomentDelTime.Index = 7
        Me.cmdMomentDelTime.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdMomentDelTimeDbl, Me.cmdMomentDelTimeCtrl})
        Me.cmdMomentDelTime.Text = "消去時間"
        '
        'cmdMomentDelTimeDbl
        '
        Me.cmdMomentDelTimeDbl.Index = 0
        Me.cmdMomentDelTimeDbl.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdMomentDelTimeDbl01, Me.cmdMomentDelTimeDbl03, Me.cmdMomentDelTimeDbl05, Me.cmdMomentDelTimeDbl07, Me.cmdMomentDelTimeDbl10, Me.cmdMomentDelTimeDbl30, Me.cmdMomentDelTimeDbl60})
        Me.cmdMomentDelTimeDbl.Text = "ダブルクリック"
        '
        'cmdMomentDelTimeDbl01
        '
        Me.cmdMomentDelTimeDbl01.Index = 0
        Me.cmdMomentDelTimeDbl01.Text = "  1 秒"
        '
        'cmdMomentDelTimeDbl03
        '
        Me.cmdMomentDelTimeDbl03.Index = 1
        Me.cmdMomentDelTimeDbl03.Text = "  3 秒"
        '
        'cmdMomentDelTimeDbl05
        '
        Me.cmdMomentDelTimeDbl05.Index = 2
        Me.cmdMomentDelTimeDbl05.Text = "  5 秒"
        '
        'cmdMomentDelTimeDbl07
        '
        Me.cmdMomentDelTimeDbl07.Checked = True
        Me.cmdMomentDelTimeDbl07.Index = 3
        Me.cmdMomentDelTimeDbl07.Text = "  7 秒"
        '
        'cmdMomentDelTimeDbl10
        '
        Me.cmdMomentDelTimeDbl10.Index = 4
        Me.cmdMomentDelTimeDbl10.Text = "10 秒"
        '
        'cmdMomentDelTimeDbl30
        '
        Me.cmdMomentDelTimeDbl30.Index = 5
        Me.cmdMomentDelTimeDbl30.Text = "30 秒"
        '
        'cmdMomentDelTimeDbl60
        '
        Me.cmdMomentDelTimeDbl60.Index = 6
        Me.cmdMomentDelTimeDbl60.Text = "60 秒"
        '
        'cmdMomentDelTimeCtrl
        '
        Me.cmdMomentDelTimeCtrl.Index = 1
        Me.cmdMomentDelTimeCtrl.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdMomentDelTimeCtrl01, Me.cmdMomentDelTimeCtrl03, Me.cmdMomentDelTimeCtrl05, Me.cmdMomentDelTimeCtrl07, Me.cmdMomentDelTimeCtrl10, Me.cmdMomentDelTimeCtrl30, Me.cmdMomentDelTimeCtrl60})
        Me.cmdMomentDelTimeCtrl.Text = "Ctrl + マウス"
        '
        'cmdMomentDelTimeCtrl01
        '
        Me.cmdMomentDelTimeCtrl01.Index = 0
        Me.cmdMomentDelTimeCtrl01.Text = "  1 秒"
        '
        'cmdMomentDelTimeCtrl03
        '
        Me.cmdMomentDelTimeCtrl03.Checked = True
        Me.cmdMomentDelTimeCtrl03.Index = 1
        Me.cmdMomentDelTimeCtrl03.Text = "  3 秒"
        '
        'cmdMomentDelTimeCtrl05
        '
        Me.cmdMomentDelTimeCtrl05.Index = 2
        Me.cmdMomentDelTimeCtrl05.Text = "  5 秒"
        '
        'cmdMomentDelTimeCtrl07
        '
        Me.cmdMomentDelTimeCtrl07.Index = 3
        Me.cmdMomentDelTimeCtrl07.Text = "  7 秒"
        '
        'cmdMomentDelTimeCtrl10
        '
        Me.cmdMomentDelTimeCtrl10.Index = 4
        Me.cmdMomentDelTimeCtrl10.Text = "10 秒"
        '
        'cmdMomentDelTimeCtrl30
        '
        Me.cmdMomentDelTimeCtrl30.Index = 5
        Me.cmdMomentDelTimeCtrl30.Text = "30 秒"
        '
        'cmdMomentDelTimeCtrl60
        '
        Me.cmdMomentDelTimeCtrl60.Index = 6
        Me.cmdMomentDelTimeCtrl60.Text = "60 秒"
        '
        'cmdTaskBar
        '
        Me.cmdTaskBar.Index = 8
        Me.cmdTaskBar.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdTaskBarIcon})
        Me.cmdTaskBar.Text = "タスク トレイ"
        '
        'cmdTaskBarIcon
        '
        Me.cmdTaskBarIcon.Index = 0
        Me.cmdTaskBarIcon.RadioCheck = True
        Me.cmdTaskBarIcon.Text = "常にアイコンを表示"
        '
        'cmdXml
        '
        Me.cmdXml.Index = 9
        Me.cmdXml.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmdXmlAutoSave, Me.MenuItem4, Me.cmdXmlSave, Me.cmdXmlLoad})
        Me.cmdXml.Text = "設定ファイル"
        '
        'cmdXmlAutoSave
        '
        Me.cmdXmlAutoSave.Index = 0
        Me.cmdXmlAutoSave.RadioCheck = True
        Me.cmdXmlAutoSave.Text = "自動保存"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        '
        'cmdXmlSave
        '
        Me.cmdXmlSave.Index = 2
        Me.cmdXmlSave.Text = "保存を行う"
        '
        'cmdXmlLoad
        '
        Me.cmdXmlLoad.Index = 3
        Me.cmdXmlLoad.Text = "読込を行う"
        '
        'cmdHomepage
        '
        Me.cmdHomepage.Index = 10
        Me.cmdHomepage.Text = "ホームページ"
        '
        'cmdVersion
        '
        Me.cmdVersion.Index = 11
        Me.cmdVersion.Text = "バージョン情報"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 12
        Me.MenuItem1.Text = "-"
        '
        'cmdQuit
        '
        Me.cmdQuit.Index = 13
        Me.cmdQuit.Text = "終　了"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 1500
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.ReshowDelay = 100
        '
        'DesiNotifyIcon
        '
        Me.DesiNotifyIcon.ContextMenu = Me.NotifyContext
        Me.DesiNotifyIcon.Icon = CType(resources.GetObject("DesiNotifyIcon.Icon"), System.Drawing.Icon)
        Me.DesiNotifyIcon.Text = "Designer's Analogue Clock"
        '
        'NotifyContext
        '
        Me.NotifyContext.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.NotifyCmdEnd})
        '
        'NotifyCmdEnd
        '
        Me.NotifyCmdEnd.Index = 0
        Me.NotifyCmdEnd.Text = "終　了"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.White
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(400, 400)
        Me.Controls.Add(Me.pcb)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Designer's Analog Clock"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
