''' <summary>
''' Integer option codes here are written into the settings file, so changing a value makes saved
''' files map to a different option.
''' </summary>
Module AnalogConst

    'ホームページURL
    Public Const URL_HOME_PAGE As String = "http://www.clockmaker.example/hobby/"

    '通常表示時のFormの大きさ（単位はピクセル）
    Public Const SIZE_DEFAULT As Integer = 400
    '   非最大化時のFormの値(縁とメニューの分を修正)
    Public Const SIZE_FIXED_DEFAULT As Integer = AnalogConst.SIZE_DEFAULT - 34
    ''' <summary>
    ''' 17 is half of the 34 pixels subtracted from SIZE_DEFAULT, so 366 + 2 × 17 gives back 400.
    ''' </summary>
    Public Const SIZE_FIXED_SPACE As Integer = 17

    '通常表示時のFormの大きさ（単位はピクセル）
    Public Const SIZE_DEFAULT_BIG_CHACK As Integer = 650
    ''' <summary>
    ''' SIZE_FIXED_DEFAULT_BIG is derived from this value as 500 - 34 = 466, so changing it changes
    ''' both.
    ''' </summary>
    Public Const SIZE_DEFAULT_BIG As Integer = 500
    '   非最大化時のFormの値(縁とメニューの分を修正)
    Public Const SIZE_FIXED_DEFAULT_BIG As Integer = AnalogConst.SIZE_DEFAULT_BIG - 34
    ''' <summary>
    ''' This tier uses the same 17-pixel value, and 466 + 2 × 17 gives back the 500 of
    ''' SIZE_DEFAULT_BIG.
    ''' </summary>
    Public Const SIZE_FIXED_SPACE_BIG As Integer = 17

    '通常表示時のFormの大きさ（単位はピクセル）
    Public Const SIZE_DEFAULT_X_BIG As Integer = 600
    '   非最大化時のFormの値(縁とメニューの分を修正)
    Public Const SIZE_FIXED_DEFAULT_X_BIG As Integer = AnalogConst.SIZE_DEFAULT_X_BIG - 34
    ''' <summary>
    ''' With SIZE_FIXED_DEFAULT_X_BIG at 600 - 34 = 566, all three size tiers share the same
    ''' 34-pixel reduction and the same 17-pixel value.
    ''' </summary>
    Public Const SIZE_FIXED_SPACE_X_BIG As Integer = 17

    '設定ファイル名
    Public Const FILE_XML_SETTING_NAME As String = "\AnalogClock.xml"
    ''' <summary>
    ''' Both names start with a backslash, so appending one to a folder path without a trailing
    ''' separator produces a full file path.
    ''' </summary>
    Public Const FILE_COLOR_SETTING_NAME As String = "\OriginalColorSet.xml"

    'ファイル読込は成功の場合
    Public Const FILE_OK As Integer = 0
    '設定ファイルが存在していない場合
    Public Const FILE_NOTHING As Integer = 1
    '設定ファイル読み出し不正の場合
    Public Const FILE_ERROR As Integer = -1

    'タイトル用定数
    Public Const MSG_TITLE_NAME_COMMON As String = "Designer's Analogue Clock"
    '２重起動アラート
    Public Const MSG_MESSAGE_SYSTEM_ON As String = "Designer's Analogue Clock は既に起動しています。"
    'デフォルト設定にて表示する場合
    Public Const MSG_MESSAGE_START_DEFAULT As String = "デフォルト設定で実行します。"
    'デフォルトテーマ色表示する場合
    Public Const MSG_MESSAGE_START_DEFAULT_COLOR As String = "デフォルトテーマ色設定で実行します。"

    '時針デジタル風設定の場合の警告メッセージ
    Public Const MSG_MESSAGE_HOURHAND_DIGITAL As String = "時針をデジタル風に設定すると、時間を勘違いしやすいので、ご注意下さい。"
    '自動保存機能が解除され時の警告メッセージ
    Public Const MSG_MESSAGE_AUTO_SAVE As String = "自動保存機能が解除されましたが、まだ設定ファイルに保存されていません。"
    '自動保存機能が解除され時の警告メッセージ
    Public Const MSG_MESSAGE_AUTO_SAVE_IN_HERE As String = "ここで保存しますか？"
    '設定ファイル保存成功の時のメッセージ
    Public Const MSG_MESSAGE_XML_SAVED As String = "現在の設定をファイルに保存しました。"
    '設定ファイルが存在しない場合のメッセージ
    Public Const MSG_MESSAGE_XML_NOTHING As String = "設定ファイルが存在していません。"
    '色設定ファイルが存在しない場合のメッセージ
    Public Const MSG_MESSAGE_COLOR_XML_NOTHING As String = "オリジナルテーマ色の設定ファイルが存在していません。"
    '現在の色情報をテーマ色として保存する警告メッセージ
    Public Const MSG_MESSAGE_COLOR_SAVE As String = "現在の色情報をオリジナルテーマとして保存しますか？"
    '色設定ファイル保存成功の時のメッセージ
    Public Const MSG_MESSAGE_COLOR_XML_SAVED As String = "現在の色情報をオリジナルテーマとして保存しました。"
    'バージョン表記
    Public Const MSG_MESSAGE_VERSION As String = "1.3.0.0"
    ''' <summary>
    ''' Const concatenation is evaluated at compile time, so the version number appears only once.
    ''' </summary>
    Public Const MSG_MESSAGE_VERSION_INFO As String = "Designer's Analogue Clock Version " + AnalogConst.MSG_MESSAGE_VERSION
    Public Const MSG_MESSAGE_VERSION_COPYRIGHT As String = "Copyright(C) Example Labs. All Rights Reserved."
    ''' <summary>
    ''' The title is built from MSG_TITLE_NAME_COMMON, so renaming the application also updates this
    ''' title.
    ''' </summary>
    Public Const MSG_TITLE_VERSION_INFO As String = AnalogConst.MSG_TITLE_NAME_COMMON + " のバージョン情報"

    'エラーメッセージ定数
    Public Const MSG_MESSAGE_ERR_SYSTEM As String = "予期せぬエラーが発生しました。"
    ''' <summary>
    ''' Separate read-error texts exist for the main settings file and the original theme color
    ''' file, matching the two file names above.
    ''' </summary>
    Public Const MSG_MESSAGE_ERR_XML_READ As String = "設定ファイルの読込にエラーが発生しました。"
    Public Const MSG_MESSAGE_ERR_COLOR_XML_READ As String = "オリジナルテーマ色設定ファイルの読込にエラーが発生しました。"
    Public Const MSG_MESSAGE_ERR_XML_SAVE As String = "設定ファイルを保存できませんでした。"
    Public Const MSG_MESSAGE_ERR_XML_AUTO_SAVE As String = "設定ファイルを自動保存できませんでした。"

    '時計の透明度定数
    Public Const SHOW_OPACITY_NOTHING As Integer = 0
    ''' <summary>
    ''' Opacity codes run 0 to 4 with no gaps, from NOTHING through MOSTLIGHT.
    ''' </summary>
    Public Const SHOW_OPACITY_STRONG As Integer = 1
    Public Const SHOW_OPACITY_NORMAL As Integer = 2
    Public Const SHOW_OPACITY_LIGHT As Integer = 3
    Public Const SHOW_OPACITY_MOSTLIGHT As Integer = 4

    '画面固定定数
    Public Const SHOW_FIX_OFF As Integer = 0
    ''' <summary>
    ''' 0 and 1 are plain off and on, while 2 to 5 name the four screen corners.
    ''' </summary>
    Public Const SHOW_FIX_ON As Integer = 1
    Public Const SHOW_FIX_LEFT_UP As Integer = 2
    Public Const SHOW_FIX_RIGHT_UP As Integer = 3
    Public Const SHOW_FIX_LEFT_DOWN As Integer = 4
    Public Const SHOW_FIX_RIGHT_DOWN As Integer = 5

    '表示文字盤情報定数
    Public Const DESIGN_INFO_DF As Integer = 1
    ''' <summary>
    ''' Dial design codes start at 1, not 0, and run to 8 without gaps.
    ''' </summary>
    Public Const DESIGN_INFO_LN As Integer = 2
    Public Const DESIGN_INFO_OV As Integer = 3
    Public Const DESIGN_INFO_NUM As Integer = 4
    Public Const DESIGN_INFO_CH As Integer = 5
    Public Const DESIGN_INFO_STAR As Integer = 6
    Public Const DESIGN_INFO_ZOD As Integer = 7
    Public Const DESIGN_INFO_NO As Integer = 8

    '時針、分針挙動定数
    Public Const DESIGN_HAND_MOTION_H_AN As Integer = 0
    ''' <summary>
    ''' Hour and minute hand motion use the same pair of values, 0 and 1, so a bare value does not
    ''' say which hand it belongs to.
    ''' </summary>
    Public Const DESIGN_HAND_MOTION_H_DI As Integer = 1
    Public Const DESIGN_HAND_MOTION_M_AN As Integer = 0
    Public Const DESIGN_HAND_MOTION_M_DI As Integer = 1

    '秒針表示定数
    Public Const DESIGN_SECOND_ON As Integer = 0
    ''' <summary>
    ''' "Off" is 99, and LoadXml matches only 0 and 99.
    ''' </summary>
    Public Const DESIGN_SECOND_OFF As Integer = 99

    '瞬間消去方式定数
    Public Const MOMENT_ERASE_TASK As Integer = 1
    ''' <summary>
    ''' Erase mode codes run 1 to 4, and none of them uses 0.
    ''' </summary>
    Public Const MOMENT_ERASE_ON As Integer = 2
    Public Const MOMENT_ERASE_ANI As Integer = 3
    Public Const MOMENT_ERASE_OFF As Integer = 4

End Module
