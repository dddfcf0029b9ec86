' Runs a new form as the application's main window; the constructor zeroes path, size and
' click-position fields before designer setup, and disposal releases designer components.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "コンストラクタ"
    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on its UI thread.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub

    Public Sub New()
        MyBase.New()

        pathStartX = 0
        pathStartY = 0
        pathWidth = 0
        pathHeight = 0
        FormWidth = 0
        FormHeight = 0
        PicWidth = 0
        PicHeight = 0
        OnClickMouseX = 0
        OnClickMouseY = 0

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only explicit disposal frees managed components.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region

End Class
