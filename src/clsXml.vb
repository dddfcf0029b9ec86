' Reads and writes two XML files kept in the executable's folder, the main settings file and a
' separate color file, converting them to and from field-only classes with XmlSerializer.
' clsXmlItem and clsColorSetting hold the values. clsXml builds each path from the executing
' assembly's directory plus a name constant. It deserializes through a reader that prohibits DTDs
' and resolves no external resources, and serializes by creating or truncating the file. Every
' method passes its exceptions up to the caller.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

''' <summary>
''' XmlSerializer maps each public field to an element of the same name, so renaming a field changes
''' the file format. An element missing from a file leaves its field at the default: 0 for
''' ClockSizeDiffer, False for the flags, Nothing for the color names.
''' </summary>
Public Class clsXmlItem

    Public StartPointX As Integer
    Public StartPointY As Integer
    Public ShowTopMost As Boolean
    Public ShowOpacity As Integer
    Public ShowFix As Integer

    Public ClockSizeDiffer As Integer

    Public ShowClockFace As Boolean
    Public ClockDesignInfo As Integer
    Public ClockDesignSecond As Integer

    Public ClockDesignHandMotionH As Integer
    Public ClockDesignHandMotionM As Integer

    Public ClockColorDefault As Boolean
    Public ClockColorBkDiamond As Boolean
    Public ClockColorMtCrystal As Boolean
    Public ClockColorDeepForest As Boolean
    Public ClockColorClassicYellow As Boolean
    Public ClockColorOceanBlue As Boolean
    Public ClockColorSweetPink As Boolean
    Public ClockColorCustom As Boolean

    ''' <summary>
    ''' Color names that Form1.LoadXml passes to Color.FromName when none of the preset color flags
    ''' is True.
    ''' </summary>
    Public ClockColor As String
    Public ClockBackColor As String
    Public ClockBackClrColor As String
    Public TimeInfoColor As String
    Public HourColor As String
    Public HourOutColor As String
    Public MinuteColor As String
    Public MinuteOutColor As String
    Public SecondColor As String

    Public MomentErase As Integer
    Public MomentEraseDoubleClick As Boolean
    Public MomentEraseCtrlMove As Boolean
    Public MomentEraseTimeDoubleClick As Integer
    Public MomentEraseTimeCtrlMove As Integer

    Public ShowTaskBarIcon As Boolean
    Public XMLAutoSave As Boolean

End Class

Public Class clsXml

    '************************************************************
    '* 設定ファイルの読込
    '************************************************************
    Public Function GetXmlFile() As clsXmlItem

        Try
            '実行中のアセンブリオブジェクトのロケーションからフォルダパスを取得
            Dim asm As System.Reflection.Assembly = _
            System.Reflection.Assembly.GetExecutingAssembly()
            Dim fn As String = Path.GetDirectoryName(asm.Location) + AnalogConst.FILE_XML_SETTING_NAME

            Dim cls As clsXmlItem
            Dim xs As XmlSerializer
            xs = New XmlSerializer(GetType(clsXmlItem))
            ' FileMode.Open throws when the file is missing, which LoadXml avoids by checking
            ' existence first; the Using block disposes the stream even if deserialization fails.
            Using fs As FileStream = New FileStream(fn, FileMode.Open)
                Dim settings As New XmlReaderSettings()
                ' With DTD processing prohibited, a file containing a DOCTYPE fails to read, and a
                ' Nothing resolver means no external entity or schema is fetched.
                settings.DtdProcessing = DtdProcessing.Prohibit
                settings.XmlResolver = Nothing
                Dim xr As XmlReader = XmlReader.Create(fs, settings)
                cls = CType(xs.Deserialize(xr), clsXmlItem)
                xr.Close()
                fs.Close()
            End Using

            GetXmlFile = cls

        Catch ex As Exception
            ' Any failure, including malformed XML reported by Deserialize, is passed to the
            ' caller; LoadXml turns it into FILE_ERROR.
            Throw (ex)
        End Try

    End Function

    '************************************************************
    '* 設定ファイルの保存
    '************************************************************
    Public Sub SetXmlFile(ByRef cls As clsXmlItem)

        Try
            '実行中のアセンブリオブジェクトのロケーションからフォルダパスを取得
            Dim asm As System.Reflection.Assembly = _
            System.Reflection.Assembly.GetExecutingAssembly()
            Dim fn As String = Path.GetDirectoryName(asm.Location) + AnalogConst.FILE_XML_SETTING_NAME

            Dim xs As XmlSerializer
            xs = New XmlSerializer(GetType(clsXmlItem))
            ' FileMode.Create replaces an existing file or creates a new one, so the previous
            ' contents are overwritten entirely by the serialized fields.
            Dim fs As FileStream = New FileStream(fn, FileMode.Create)
            xs.Serialize(fs, cls)
            fs.Close()

        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

    '************************************************************
    '* 色設定ファイルの読込
    '************************************************************
    Public Function GetColorSettingFile() As clsColorSetting

        Try
            '実行中のアセンブリオブジェクトのロケーションからフォルダパスを取得
            Dim asm As System.Reflection.Assembly = _
            System.Reflection.Assembly.GetExecutingAssembly()
            Dim fn As String = Path.GetDirectoryName(asm.Location) + AnalogConst.FILE_COLOR_SETTING_NAME

            Dim cls As clsColorSetting
            Dim xs As XmlSerializer
            xs = New XmlSerializer(GetType(clsColorSetting))
            ' Same reading steps as GetXmlFile, but for the file named by FILE_COLOR_SETTING_NAME
            ' and the clsColorSetting type.
            Using fs As FileStream = New FileStream(fn, FileMode.Open)
                Dim settings As New XmlReaderSettings()
                settings.DtdProcessing = DtdProcessing.Prohibit
                settings.XmlResolver = Nothing
                Dim xr As XmlReader = XmlReader.Create(fs, settings)
                cls = CType(xs.Deserialize(xr), clsColorSetting)
                xr.Close()
                fs.Close()
            End Using

            GetColorSettingFile = cls

        Catch ex As Exception
            Throw (ex)
        End Try

    End Function

    '************************************************************
    '* 色設定ファイルの保存
    '************************************************************
    Public Sub SetColorSettingFile(ByRef cls As clsColorSetting)

        Try
            '実行中のアセンブリオブジェクトのロケーションからフォルダパスを取得
            Dim asm As System.Reflection.Assembly = _
            System.Reflection.Assembly.GetExecutingAssembly()
            Dim fn As String = Path.GetDirectoryName(asm.Location) + AnalogConst.FILE_COLOR_SETTING_NAME

            Dim xs As XmlSerializer
            xs = New XmlSerializer(GetType(clsColorSetting))
            Dim fs As FileStream = New FileStream(fn, FileMode.Create)
            xs.Serialize(fs, cls)
            fs.Close()

        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

End Class

''' <summary>
''' Carries the same nine color names that clsXmlItem holds, stored on their own in the color
''' settings file.
''' </summary>
Public Class clsColorSetting

    Public ClockColor As String
    Public ClockBackColor As String
    Public ClockBackClrColor As String
    Public TimeInfoColor As String
    Public HourColor As String
    Public HourOutColor As String
    Public MinuteColor As String
    Public MinuteOutColor As String
    Public SecondColor As String

End Class
