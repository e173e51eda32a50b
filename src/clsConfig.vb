' Holds the application's user settings as one shared object and moves it to and from an XML
' settings file. The Instance getter builds a default object on first use. LoadSettings replaces
' that object with one deserialized by XmlSerializer from INI_FILENAME, and SaveSettings writes
' the current Instance back to the same file. The public read/write properties become XML elements
' named after themselves, and each one wraps a private field whose initializer is the default for
' a fresh object. The numbered groups (folders, masks, colours, extensions, time slots) are
' separate scalar properties rather than arrays, so each slot is its own element in the file.
Imports System
Imports System.Windows.Forms
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO

'
' 設定パラメータクラス
'
<Serializable()> _
Public Class clsConfig

    '
    'プライベート領域
    '
    ' まず全選択するか選択なしにするか
    Private _IsAllSelect As Boolean = False
    ' 次に列幅を調整する
    Private _IsAdjustWidth As Boolean = False
    ' ファイルバージョンをタイムスタンプに使用する
    Private _IsVersionToTime As Boolean = False
    ' パスマスクを記憶して次回も適応する
    Private _IsMaskAndRefresh As Boolean = True

    '
    ' フィルター
    '
    'フィルターを記憶して次回も適応する
    Private _IsFilterMemSet As Boolean
    'フィルター　日付	同一日のファイルのみ表示
    Private _IsFilterMemDay As Boolean = False
    'フィルター　日付	日付を遡る
    Private _IsFilterMemInterval As Boolean = False
    'フィルター　時間範囲
    Private _IsFilterMemTime As Boolean = False


    'フィルター　日付	同一日のファイルのみ表示
    Private _IsFilterIntervalA As Boolean
    'フィルター　日付	日付を遡る
    Private _IsFilterIntervalB As Boolean
    'フィルター使用時間を時間の部分まで使用する
    Private _IsUseMinute As Boolean

    ''' <summary>
    ''' No initializer, so a fresh instance holds 0. The numbered time slots below run 0 to 3, but
    ''' nothing in this class ties this index to them or checks its range.
    ''' </summary>
    Private _intFilterTimeIndex As Integer

    ' 読み取り専用モード
    Private _IsReadOnlyUpdate As Boolean = False ' 更新

    ' ドロップ読み込みモード　追加機能なしで読み込むだけ
    Private _IsDropFileMode As Boolean = False

    'フィルター　日付　値
    Private _FilterMemDayValue As Date = Now
    'フィルター　時間範囲　値
    Private _FilterMemIntervalFromValue As Date = CType(Format(Now(), "yyyy/MM/dd") & " 0:0:0", Date)
    ''' <summary>
    ''' Built like the From value above, by formatting today's date as text, appending a time and
    ''' converting back. The default interval therefore runs from D 00:00:00 to D 23:59:59 for the
    ''' day D the object is built, which is 86,399 seconds apart. The conversion parses the text
    ''' with the current culture, so that culture must accept the yyyy/MM/dd form.
    ''' </summary>
    Private _FilterMemIntervalToValue As Date = CType(Format(Now(), "yyyy/MM/dd") & " 23:59:59", Date)

    '記憶する時間帯
    'フィルター　時間範囲　値　0
    Private _FilterMemTimeFromValue0 As Date = CType(Format(Now(), "yyyy/MM/dd") & " 0:0:0", Date)
    ''' <summary>
    ''' Both ends of each slot start at midnight of the construction day, so an untouched slot is a
    ''' zero-length range.
    ''' </summary>
    Private _FilterMemTimeToValue0 As Date = CType(Format(Now(), "yyyy/MM/dd") & " 0:0:0", Date)
    'フィルター　時間範囲　値　1
    Private _FilterMemTimeFromValue1 As Date = CType(Format(Now(), "yyyy/MM/dd") & " 0:0:0", Date)
    ''' <summary>
    ''' Slot 1 uses the same midnight default for both ends as slot 0.
    ''' </summary>
    Private _FilterMemTimeToValue1 As Date = CType(Format(Now(), "yyyy/MM/dd") & " 0:0:0", Date)
    'フィルター　時間範囲　値　2
    Private _FilterMemTimeFromValue2 As Date = CType(Format(Now(), "yyyy/MM/dd") & " 0:0:0", Date)
    Private _FilterMemTimeToValue2 As Date = CType(Format(Now(), "yyyy/MM/dd") & " 0:0:0", Date)
    'フィルター　時間範囲　値　3
    Private _FilterMemTimeFromValue3 As Date = CType(Format(Now(), "yyyy/MM/dd") & " 0:0:0", Date)
    ''' <summary>
    ''' Slot 3 has a From/To pair, but only three label fields follow (Text0 to Text2), so this slot
    ''' has no matching label.
    ''' </summary>
    Private _FilterMemTimeToValue3 As Date = CType(Format(Now(), "yyyy/MM/dd") & " 0:0:0", Date)

    '時刻帯メモリー用テキスト
    Private _FilterMemTimeText0 As String = "設定1"
    ''' <summary>
    ''' The default label text is numbered from 1 while the field suffix starts at 0, so Text1 holds
    ''' the label numbered 2.
    ''' </summary>
    Private _FilterMemTimeText1 As String = "設定2"
    Private _FilterMemTimeText2 As String = "設定3"

    ' ウインドウポジション記憶
    Private _IsWindowPosition As Boolean = False
    ''' <summary>
    ''' Free-form string with no default (Nothing). This class only stores it and imposes no format.
    ''' XmlSerializer leaves a Nothing string out of the written file.
    ''' </summary>
    Private _WindowPosition As String

    '
    ' パスマスク
    '
    Private _OpenFolder0 As String = App.AppPath
    ''' <summary>
    ''' Slots 1 to 9 start as Nothing, unlike slot 0, which takes App.AppPath whenever an object is
    ''' built. That includes the object XmlSerializer creates before filling it from the file.
    ''' </summary>
    Private _OpenFolder1 As String
    Private _OpenFolder2 As String
    Private _OpenFolder3 As String
    Private _OpenFolder4 As String
    Private _OpenFolder5 As String
    Private _OpenFolder6 As String
    Private _OpenFolder7 As String
    Private _OpenFolder8 As String
    Private _OpenFolder9 As String

    'パスマスク
    Private _PathMask0 As String
    ''' <summary>
    ''' Ten mask slots with no defaults, kept as plain strings. Nothing in this class checks or
    ''' parses them.
    ''' </summary>
    Private _PathMask1 As String
    Private _PathMask2 As String
    Private _PathMask3 As String
    Private _PathMask4 As String
    Private _PathMask5 As String
    Private _PathMask6 As String
    Private _PathMask7 As String
    Private _PathMask8 As String
    Private _PathMask9 As String

    '
    '拡張子別着色
    '
    Private _ExtensionColor0 As String
    ''' <summary>
    ''' Ten extension-colour entries held as raw strings. The format inside each string is not
    ''' enforced here.
    ''' </summary>
    Private _ExtensionColor1 As String
    Private _ExtensionColor2 As String
    Private _ExtensionColor3 As String
    Private _ExtensionColor4 As String
    Private _ExtensionColor5 As String
    Private _ExtensionColor6 As String
    Private _ExtensionColor7 As String
    Private _ExtensionColor8 As String
    Private _ExtensionColor9 As String


    '
    '指定の拡張子のファイルは操作したくない
    ' 
    Private _IsEscapeExtensionSet As Boolean
    ''' <summary>
    ''' Twelve slots, numbered 0 to 11, which is two more than each of the other numbered groups.
    ''' </summary>
    Private _EscapeExtension0 As String
    Private _EscapeExtension1 As String
    Private _EscapeExtension2 As String
    Private _EscapeExtension3 As String
    Private _EscapeExtension4 As String
    Private _EscapeExtension5 As String
    Private _EscapeExtension6 As String
    Private _EscapeExtension7 As String
    Private _EscapeExtension8 As String
    Private _EscapeExtension9 As String
    Private _EscapeExtension10 As String
    Private _EscapeExtension11 As String

    ''' <summary>
    ''' A single string kept alongside the twelve numbered slots. No member of this class keeps the
    ''' two in step.
    ''' </summary>
    Private _EscapeExtensionSet As String

    ' Color 指定
    Private _SetColor0 As Integer
    ''' <summary>
    ''' Ten Integer slots that default to 0. They are written to the XML as plain numbers.
    ''' </summary>
    Private _SetColor1 As Integer
    Private _SetColor2 As Integer
    Private _SetColor3 As Integer
    Private _SetColor4 As Integer
    Private _SetColor5 As Integer
    Private _SetColor6 As Integer
    Private _SetColor7 As Integer
    Private _SetColor8 As Integer
    Private _SetColor9 As Integer


    ' 一度の読み込みリミット
    Private _IsReadLimit As Boolean = True
    ''' <summary>
    ''' By default the limit is on and set to 2000. Nothing here rejects a zero or negative
    ''' ReadLimit.
    ''' </summary>
    Private _ReadLimit As Integer = 2000


    '予備
    Private _bol_reserve0 As Boolean
    ''' <summary>
    ''' Spare slots (four booleans, four strings, four integers). Each has a public property, so
    ''' whatever is stored in them is saved and loaded like any other setting.
    ''' </summary>
    Private _bol_reserve1 As Boolean
    Private _bol_reserve2 As Boolean
    Private _bol_reserve3 As Boolean

    Private _str_reserve0 As String
    Private _str_reserve1 As String
    Private _str_reserve2 As String
    Private _str_reserve3 As String

    Private _int_reserve0 As Integer
    Private _int_reserve1 As Integer
    Private _int_reserve2 As Integer
    Private _int_reserve3 As Integer


    '
    ' パブリック & プロパティ領域
    '
    <NonSerialized()> Private Shared _instance As clsConfig
    ''' <summary>
    ''' XmlIgnore keeps this shared accessor out of the XML. The getter never returns Nothing: even
    ''' after Nothing is assigned, the next read builds a fresh default object.
    ''' </summary>
    <XmlIgnoreAttribute()> Public Shared Property Instance() As clsConfig
        Get
            If (_instance Is Nothing) Then
                _instance = New clsConfig
            End If

            Return _instance
        End Get
        Set(ByVal Value As clsConfig)
            ' Assigning here swaps every setting at once. Code still holding the previous object
            ' keeps seeing the old values.
            _instance = Value
        End Set
    End Property

    '
    ' パブリック メソッド
    '

    ' 設定読み込み
    Public Shared Sub LoadSettings()
        ' Requires an existing settings file. LoadSettingsB opens it with FileMode.Open before its
        ' Try block, so a missing or locked file raises an exception to the caller instead of
        ' showing the reset message.
        LoadSettingsB()
    End Sub

    Public Shared Sub SaveSettings()
        ' Writes whatever Instance holds at the moment of the call. If nothing was loaded or
        ' assigned, that is a default object built by the getter.
        SaveSettingsB()
    End Sub

    '
    '設定の読み込み
    '
    Private Shared Sub LoadSettingsB()
        ' XmlSerializer relies on the public parameterless constructor at the end of the class. It
        ' maps each public read/write property of clsConfig to an element of the same name.
        Dim serializer As New XmlSerializer(GetType(clsConfig))

        ' Opened outside the Try, so an exception while opening is not handled by the Catch below.
        Dim file_reader As New FileStream( _
        INI_FILENAME, _
        FileMode.Open, _
        FileAccess.Read)

        Try
            ' Deserialize creates a new clsConfig through its constructor, so every field
            ' initializer runs first. Only elements present in the file then overwrite those
            ' defaults, and elements with no matching property are skipped. Renaming a property
            ' therefore makes its stored value fall back to the default on the next load.
            Dim obj As Object = serializer.Deserialize(XmlReader.Create(file_reader))

            ' Reached only after a successful parse. On any exception this assignment is skipped
            ' and Instance keeps the object it already had; before any assignment, reading it
            ' yields a default object from the getter.
            Instance = DirectCast(obj, clsConfig)
        Catch ex As Exception

            '設定ファイル破損なら初期化する
            MsgBox("設定ファイルが不正です.全ての設定を初期化しました. (" & Err.Number & ")", MsgBoxStyle.Exclamation, "フレックスタイムスタンプ")
        Finally
            ' Runs whether parsing succeeded or threw, so the file handle is released on both
            ' paths.
            file_reader.Close()
        End Try
    End Sub

    '
    '設定の保存
    '
    Private Shared Sub SaveSettingsB()
        ' Uses the same type mapping as loading, so the element names written here are the ones
        ' LoadSettingsB reads back.
        Dim serializer As New XmlSerializer(GetType(clsConfig))

        ' FileMode.Create makes a new file or truncates an existing one, so the old contents are
        ' gone as soon as this line runs.
        Dim file_writer As New FileStream( _
            INI_FILENAME, _
            FileMode.Create, _
            FileAccess.Write)


        ' Always serializes the shared Instance and reads it through the getter. An unset Instance
        ' is therefore written as a default object rather than failing.
        serializer.Serialize(file_writer, Instance)

        file_writer.Close()
    End Sub


    ' 一度の読み込みリミット
    Public Property IsReadLimit() As Boolean
        Get
            ' Starts True. This flag and ReadLimit are stored independently, and this class does
            ' not require one to be checked before the other.
            Return _IsReadLimit
        End Get
        Set(ByVal Value As Boolean)
            _IsReadLimit = Value
        End Set
    End Property

    ' 一度の読み込みリミット
    Public Property ReadLimit() As Integer
        Get
            ' Returns the stored count unchanged. The default of 2000 applies only when the file
            ' lacks this element.
            Return _ReadLimit
        End Get
        Set(ByVal Value As Integer)
            _ReadLimit = Value
        End Set
    End Property

    ' まず全選択するか選択なしにするか
    Public Property IsAllSelect() As Boolean
        Get
            Return _IsAllSelect
        End Get
        Set(ByVal Value As Boolean)
            _IsAllSelect = Value
        End Set
    End Property

    '列幅自動調整するか
    Public Property IsAdjustWidth() As Boolean
        Get
            Return _IsAdjustWidth
        End Get
        Set(ByVal Value As Boolean)
            _IsAdjustWidth = Value
        End Set
    End Property

    ' ファイルバージョンをタイムスタンプに使用する
    Public Property IsVersionToTime() As Boolean
        Get
            Return _IsVersionToTime
        End Get
        Set(ByVal Value As Boolean)
            _IsVersionToTime = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True, unlike the other flags in this class. Its element name is the property
    ''' name, so a file saved under another name loads it as True.
    ''' </summary>
    Public Property IsMaskAndRefresh() As Boolean
        Get
            Return _IsMaskAndRefresh
        End Get
        Set(ByVal Value As Boolean)
            _IsMaskAndRefresh = Value
        End Set
    End Property


    'フィルター設定記憶するか？
    Public Property IsFilterMemSet() As Boolean
        Get
            ' No initializer, so a fresh object starts False. An element missing from the file
            ' leaves it False.
            Return _IsFilterMemSet
        End Get
        Set(ByVal Value As Boolean)
            _IsFilterMemSet = Value
        End Set
    End Property

    'フィルター　同一日
    Public Property IsFilterMemDay() As Boolean
        Get
            Return _IsFilterMemDay
        End Get
        Set(ByVal Value As Boolean)
            _IsFilterMemDay = Value
        End Set
    End Property

    'フィルター日付	日付を遡る
    Public Property IsFilterMemInterval() As Boolean
        Get
            Return _IsFilterMemInterval
        End Get
        Set(ByVal Value As Boolean)
            _IsFilterMemInterval = Value
        End Set
    End Property

    ''' <summary>
    ''' Plain flag that starts False. A and B are stored separately, and nothing here stops both
    ''' from being True at once.
    ''' </summary>
    Public Property IsFilterIntervalA() As Boolean
        Get
            Return _IsFilterIntervalA
        End Get
        Set(ByVal Value As Boolean)
            _IsFilterIntervalA = Value
        End Set
    End Property

    Public Property IsFilterIntervalB() As Boolean
        Get
            Return _IsFilterIntervalB
        End Get
        Set(ByVal Value As Boolean)
            _IsFilterIntervalB = Value
        End Set
    End Property

    'フィルター時間範囲	時間帯
    Public Property IsFilterMemTime() As Boolean
        Get
            Return _IsFilterMemTime
        End Get
        Set(ByVal Value As Boolean)
            _IsFilterMemTime = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts False on a fresh object. This class only stores the flag and does not apply it to any
    ''' of the Date values it holds.
    ''' </summary>
    Public Property IsUseMinute() As Boolean
        Get
            Return _IsUseMinute
        End Get
        Set(ByVal Value As Boolean)
            _IsUseMinute = Value
        End Set
    End Property

    'モード

    Public Property intFilterTimeIndex() As Integer
        Get
            Return _intFilterTimeIndex
        End Get
        Set(ByVal Value As Integer)
            _intFilterTimeIndex = Value
        End Set
    End Property


    ' 読み取り専用モード
    Public Property IsReadOnlyUpdate() As Boolean
        Get
            ' Defaults to False, and only the loaded file or a setter call changes it.
            Return _IsReadOnlyUpdate
        End Get
        Set(ByVal Value As Boolean)
            _IsReadOnlyUpdate = Value
        End Set
    End Property

    ' ドロップ読み込みモード　追加機能なしで読み込むだけ
    Public Property IsDropFileMode() As Boolean
        Get
            Return _IsDropFileMode
        End Get
        Set(ByVal Value As Boolean)
            _IsDropFileMode = Value
        End Set
    End Property

    'フィルター日付	日付を遡る
    Public Property FilterMemDayValue() As Date
        Get
            ' The default is Now at construction, so it carries the time of day as well as the
            ' date. A loaded file replaces both parts.
            Return _FilterMemDayValue
        End Get
        Set(ByVal Value As Date)
            _FilterMemDayValue = Value
        End Set
    End Property

    '	フィルター時間範囲	時間範囲
    Public Property FilterMemIntervalFromValue() As Date
        Get
            ' Returns the stored Date as is. No check keeps From earlier than or equal to To.
            Return _FilterMemIntervalFromValue
        End Get
        Set(ByVal Value As Date)
            _FilterMemIntervalFromValue = Value
        End Set
    End Property

    Public Property FilterMemIntervalToValue() As Date
        Get
            Return _FilterMemIntervalToValue
        End Get
        Set(ByVal Value As Date)
            _FilterMemIntervalToValue = Value
        End Set
    End Property


    '時間帯を記憶する場合
    'フィルター時間範囲	0

    Public Property FilterMemTimeFromValue0() As Date
        Get
            ' The getter returns the full Date, including the date part captured at construction,
            ' even though the slot is described as a time band.
            Return _FilterMemTimeFromValue0
        End Get
        Set(ByVal Value As Date)
            _FilterMemTimeFromValue0 = Value
        End Set
    End Property

    Public Property FilterMemTimeToValue0() As Date
        Get
            ' The setter accepts any Date; a To value earlier than From is stored without
            ' complaint.
            Return _FilterMemTimeToValue0
        End Get
        Set(ByVal Value As Date)
            _FilterMemTimeToValue0 = Value
        End Set
    End Property
    'フィルター時間範囲	１
    Public Property FilterMemTimeFromValue1() As Date
        Get
            Return _FilterMemTimeFromValue1
        End Get
        Set(ByVal Value As Date)
            _FilterMemTimeFromValue1 = Value
        End Set
    End Property

    Public Property FilterMemTimeToValue1() As Date
        Get
            Return _FilterMemTimeToValue1
        End Get
        Set(ByVal Value As Date)
            _FilterMemTimeToValue1 = Value
        End Set
    End Property
    'フィルター時間範囲	２
    Public Property FilterMemTimeFromValue2() As Date
        Get
            Return _FilterMemTimeFromValue2
        End Get
        Set(ByVal Value As Date)
            _FilterMemTimeFromValue2 = Value
        End Set
    End Property

    Public Property FilterMemTimeToValue2() As Date
        Get
            Return _FilterMemTimeToValue2
        End Get
        Set(ByVal Value As Date)
            _FilterMemTimeToValue2 = Value
        End Set
    End Property
    'フィルター時間範囲	３
    Public Property FilterMemTimeFromValue3() As Date
        Get
            Return _FilterMemTimeFromValue3
        End Get
        Set(ByVal Value As Date)
            _FilterMemTimeFromValue3 = Value
        End Set
    End Property

    Public Property FilterMemTimeToValue3() As Date
        Get
            Return _FilterMemTimeToValue3
        End Get
        Set(ByVal Value As Date)
            _FilterMemTimeToValue3 = Value
        End Set
    End Property


    ' ウインドウポジション記憶するか？
    Public Property IsWindowPosition() As Boolean
        Get
            Return _IsWindowPosition
        End Get
        Set(ByVal Value As Boolean)
            _IsWindowPosition = Value
        End Set
    End Property


    '保存されたウインドウポジション
    Public Property WindowPosition() As String
        Get
            ' Returns Nothing until a value is set or loaded, so readers must handle a missing
            ' position.
            Return _WindowPosition
        End Get
        Set(ByVal Value As String)
            _WindowPosition = Value
        End Set
    End Property


    'オープンフォルダー
    Public Property OpenFolder0() As String
        Get
            ' The only folder slot with a default. A file lacking this element leaves App.AppPath
            ' in place, while an empty element sets it to an empty string.
            Return _OpenFolder0
        End Get
        Set(ByVal Value As String)
            _OpenFolder0 = Value
        End Set
    End Property


    Public Property OpenFolder1() As String
        Get
            ' Nothing until set or loaded, like slots 2 to 9.
            Return _OpenFolder1
        End Get
        Set(ByVal Value As String)
            _OpenFolder1 = Value
        End Set
    End Property


    Public Property OpenFolder2() As String
        Get
            Return _OpenFolder2
        End Get
        Set(ByVal Value As String)
            _OpenFolder2 = Value
        End Set
    End Property


    Public Property OpenFolder3() As String
        Get
            Return _OpenFolder3
        End Get
        Set(ByVal Value As String)
            _OpenFolder3 = Value
        End Set
    End Property


    Public Property OpenFolder4() As String
        Get
            Return _OpenFolder4
        End Get
        Set(ByVal Value As String)
            _OpenFolder4 = Value
        End Set
    End Property


    Public Property OpenFolder5() As String
        Get
            Return _OpenFolder5
        End Get
        Set(ByVal Value As String)
            _OpenFolder5 = Value
        End Set
    End Property


    Public Property OpenFolder6() As String
        Get
            Return _OpenFolder6
        End Get
        Set(ByVal Value As String)
            _OpenFolder6 = Value
        End Set
    End Property


    Public Property OpenFolder7() As String
        Get
            Return _OpenFolder7
        End Get
        Set(ByVal Value As String)
            _OpenFolder7 = Value
        End Set
    End Property


    Public Property OpenFolder8() As String
        Get
            Return _OpenFolder8
        End Get
        Set(ByVal Value As String)
            _OpenFolder8 = Value
        End Set
    End Property


    Public Property OpenFolder9() As String
        Get
            Return _OpenFolder9
        End Get
        Set(ByVal Value As String)
            _OpenFolder9 = Value
        End Set
    End Property


    'パスマスク	記憶
    Public Property PathMask0() As String
        Get
            ' Stores the string verbatim. An empty element in the file gives an empty string
            ' rather than Nothing.
            Return _PathMask0
        End Get
        Set(ByVal Value As String)
            _PathMask0 = Value
        End Set
    End Property


    Public Property PathMask1() As String
        Get
            Return _PathMask1
        End Get
        Set(ByVal Value As String)
            _PathMask1 = Value
        End Set
    End Property


    Public Property PathMask2() As String
        Get
            Return _PathMask2
        End Get
        Set(ByVal Value As String)
            _PathMask2 = Value
        End Set
    End Property


    Public Property PathMask3() As String
        Get
            Return _PathMask3
        End Get
        Set(ByVal Value As String)
            _PathMask3 = Value
        End Set
    End Property


    Public Property PathMask4() As String
        Get
            Return _PathMask4
        End Get
        Set(ByVal Value As String)
            _PathMask4 = Value
        End Set
    End Property


    Public Property PathMask5() As String
        Get
            Return _PathMask5
        End Get
        Set(ByVal Value As String)
            _PathMask5 = Value
        End Set
    End Property


    Public Property PathMask6() As String
        Get
            Return _PathMask6
        End Get
        Set(ByVal Value As String)
            _PathMask6 = Value
        End Set
    End Property


    Public Property PathMask7() As String
        Get
            Return _PathMask7
        End Get
        Set(ByVal Value As String)
            _PathMask7 = Value
        End Set
    End Property


    Public Property PathMask8() As String
        Get
            Return _PathMask8
        End Get
        Set(ByVal Value As String)
            _PathMask8 = Value
        End Set
    End Property


    Public Property PathMask9() As String
        Get
            Return _PathMask9
        End Get
        Set(ByVal Value As String)
            _PathMask9 = Value
        End Set
    End Property


    '時刻帯
    Public Property FilterMemTimeText0() As String
        Get
            ' Labels exist for slots 0 to 2 only; there is no label property for time slot 3.
            Return _FilterMemTimeText0
        End Get
        Set(ByVal Value As String)
            _FilterMemTimeText0 = Value
        End Set
    End Property


    Public Property FilterMemTimeText1() As String
        Get
            Return _FilterMemTimeText1
        End Get
        Set(ByVal Value As String)
            _FilterMemTimeText1 = Value
        End Set
    End Property

    Public Property FilterMemTimeText2() As String
        Get
            Return _FilterMemTimeText2
        End Get
        Set(ByVal Value As String)
            _FilterMemTimeText2 = Value
        End Set
    End Property


    '拡張子着色設定記憶
    'カラー	拡張子	拡張子
    Public Property ExtensionColor0() As String
        Get
            ' Raw string with no default. Any parsing of the colour and extension text happens
            ' outside this class.
            Return _ExtensionColor0
        End Get
        Set(ByVal Value As String)
            _ExtensionColor0 = Value
        End Set
    End Property

    Public Property ExtensionColor1() As String
        Get
            Return _ExtensionColor1
        End Get
        Set(ByVal Value As String)
            _ExtensionColor1 = Value
        End Set
    End Property

    Public Property ExtensionColor2() As String
        Get
            Return _ExtensionColor2
        End Get
        Set(ByVal Value As String)
            _ExtensionColor2 = Value
        End Set
    End Property

    Public Property ExtensionColor3() As String
        Get
            Return _ExtensionColor3
        End Get
        Set(ByVal Value As String)
            _ExtensionColor3 = Value
        End Set
    End Property

    Public Property ExtensionColor4() As String
        Get
            Return _ExtensionColor4
        End Get
        Set(ByVal Value As String)
            _ExtensionColor4 = Value
        End Set
    End Property

    Public Property ExtensionColor5() As String
        Get
            Return _ExtensionColor5
        End Get
        Set(ByVal Value As String)
            _ExtensionColor5 = Value
        End Set
    End Property

    Public Property ExtensionColor6() As String
        Get
            Return _ExtensionColor6
        End Get
        Set(ByVal Value As String)
            _ExtensionColor6 = Value
        End Set
    End Property

    Public Property ExtensionColor7() As String
        Get
            Return _ExtensionColor7
        End Get
        Set(ByVal Value As String)
            _ExtensionColor7 = Value
        End Set
    End Property

    Public Property ExtensionColor8() As String
        Get
            Return _ExtensionColor8
        End Get
        Set(ByVal Value As String)
            _ExtensionColor8 = Value
        End Set
    End Property

    Public Property ExtensionColor9() As String
        Get
            Return _ExtensionColor9
        End Get
        Set(ByVal Value As String)
            _ExtensionColor9 = Value
        End Set
    End Property


    'エスケープ拡張子を記憶するか？
    Public Property IsEscapeExtensionSet() As Boolean
        Get
            ' Starts False and is saved separately from EscapeExtensionSet and EscapeExtension0 to
            ' 11.
            Return _IsEscapeExtensionSet
        End Get
        Set(ByVal Value As Boolean)
            _IsEscapeExtensionSet = Value
        End Set
    End Property

    Public Property EscapeExtensionSet() As String
        Get
            ' Nothing by default. No code in this class builds it from the twelve numbered slots
            ' or splits it into them.
            Return _EscapeExtensionSet
        End Get
        Set(ByVal Value As String)
            _EscapeExtensionSet = Value
        End Set
    End Property


    '	エスケープ拡張子	拡張子
    Public Property EscapeExtension0() As String
        Get
            ' Each of the twelve slots is an independent element; clearing one does not shift the
            ' others down.
            Return _EscapeExtension0
        End Get
        Set(ByVal Value As String)
            _EscapeExtension0 = Value
        End Set
    End Property
    Public Property EscapeExtension1() As String
        Get
            Return _EscapeExtension1
        End Get
        Set(ByVal Value As String)
            _EscapeExtension1 = Value
        End Set
    End Property

    Public Property EscapeExtension2() As String
        Get
            Return _EscapeExtension2
        End Get
        Set(ByVal Value As String)
            _EscapeExtension2 = Value
        End Set
    End Property

    Public Property EscapeExtension3() As String
        Get
            Return _EscapeExtension3
        End Get
        Set(ByVal Value As String)
            _EscapeExtension3 = Value
        End Set
    End Property

    Public Property EscapeExtension4() As String
        Get
            Return _EscapeExtension4
        End Get
        Set(ByVal Value As String)
            _EscapeExtension4 = Value
        End Set
    End Property

    Public Property EscapeExtension5() As String
        Get
            Return _EscapeExtension5
        End Get
        Set(ByVal Value As String)
            _EscapeExtension5 = Value
        End Set
    End Property

    Public Property EscapeExtension6() As String
        Get
            Return _EscapeExtension6
        End Get
        Set(ByVal Value As String)
            _EscapeExtension6 = Value
        End Set
    End Property

    Public Property EscapeExtension7() As String
        Get
            Return _EscapeExtension7
        End Get
        Set(ByVal Value As String)
            _EscapeExtension7 = Value
        End Set
    End Property

    Public Property EscapeExtension8() As String
        Get
            Return _EscapeExtension8
        End Get
        Set(ByVal Value As String)
            _EscapeExtension8 = Value
        End Set
    End Property

    Public Property EscapeExtension9() As String
        Get
            Return _EscapeExtension9
        End Get
        Set(ByVal Value As String)
            _EscapeExtension9 = Value
        End Set
    End Property

    Public Property EscapeExtension10() As String
        Get
            Return _EscapeExtension10
        End Get
        Set(ByVal Value As String)
            _EscapeExtension10 = Value
        End Set
    End Property

    ''' <summary>
    ''' Slot 11 is the last one. Adding a slot needs a new field and property, since there is no
    ''' array to grow.
    ''' </summary>
    Public Property EscapeExtension11() As String
        Get
            Return _EscapeExtension11
        End Get
        Set(ByVal Value As String)
            _EscapeExtension11 = Value
        End Set
    End Property

    ' Color セット ここから
    '

    ' セットNo0
    Public Property SetColor0() As Integer
        Get
            ' Defaults to 0, and any Int32 value round-trips through the XML unchanged.
            Return _SetColor0
        End Get
        Set(ByVal Value As Integer)
            _SetColor0 = Value
        End Set
    End Property

    Public Property SetColor1() As Integer
        Get
            Return _SetColor1
        End Get
        Set(ByVal Value As Integer)
            _SetColor1 = Value
        End Set
    End Property

    Public Property SetColor2() As Integer
        Get
            Return _SetColor2
        End Get
        Set(ByVal Value As Integer)
            _SetColor2 = Value
        End Set
    End Property

    Public Property SetColor3() As Integer
        Get
            Return _SetColor3
        End Get
        Set(ByVal Value As Integer)
            _SetColor3 = Value
        End Set
    End Property

    Public Property SetColor4() As Integer
        Get
            Return _SetColor4
        End Get
        Set(ByVal Value As Integer)
            _SetColor4 = Value
        End Set
    End Property

    Public Property SetColor5() As Integer
        Get
            Return _SetColor5
        End Get
        Set(ByVal Value As Integer)
            _SetColor5 = Value
        End Set
    End Property

    Public Property SetColor6() As Integer
        Get
            Return _SetColor6
        End Get
        Set(ByVal Value As Integer)
            _SetColor6 = Value
        End Set
    End Property

    Public Property SetColor7() As Integer
        Get
            Return _SetColor7
        End Get
        Set(ByVal Value As Integer)
            _SetColor7 = Value
        End Set
    End Property

    Public Property SetColor8() As Integer
        Get
            Return _SetColor8
        End Get
        Set(ByVal Value As Integer)
            _SetColor8 = Value
        End Set
    End Property


    ' セットNo9
    Public Property SetColor9() As Integer
        Get
            ' Slot 9 is the last colour slot; the group has ten members, numbered 0 to 9.
            Return _SetColor9
        End Get
        Set(ByVal Value As Integer)
            _SetColor9 = Value
        End Set
    End Property

    '
    ' 予備

    'Bool
    Public Property bol_reserve0() As Boolean
        Get
            ' Saved and loaded like every other property, so a value placed here persists across
            ' runs.
            Return _bol_reserve0
        End Get
        Set(ByVal Value As Boolean)
            _bol_reserve0 = Value
        End Set
    End Property

    Public Property bol_reserve1() As Boolean
        Get
            Return _bol_reserve1
        End Get
        Set(ByVal Value As Boolean)
            _bol_reserve1 = Value
        End Set
    End Property
    Public Property bol_reserve2() As Boolean
        Get
            Return _bol_reserve2
        End Get
        Set(ByVal Value As Boolean)
            _bol_reserve2 = Value
        End Set
    End Property
    Public Property bol_reserve3() As Boolean
        Get
            Return _bol_reserve3
        End Get
        Set(ByVal Value As Boolean)
            _bol_reserve3 = Value
        End Set
    End Property
    'Boolここまで

    'String
    Public Property str_reserve0() As String
        Get
            ' Nothing by default and left out of the file while Nothing.
            Return _str_reserve0
        End Get
        Set(ByVal Value As String)
            _str_reserve0 = Value
        End Set
    End Property
    Public Property str_reserve1() As String
        Get
            Return _str_reserve1
        End Get
        Set(ByVal Value As String)
            _str_reserve1 = Value
        End Set
    End Property
    Public Property str_reserve2() As String
        Get
            Return _str_reserve2
        End Get
        Set(ByVal Value As String)
            _str_reserve2 = Value
        End Set
    End Property
    Public Property str_reserve3() As String
        Get
            Return _str_reserve3
        End Get
        Set(ByVal Value As String)
            _str_reserve3 = Value
        End Set
    End Property
    'Stringここまで

    'Int
    Public Property int_reserve0() As Integer
        Get
            ' Starts at 0, and a missing element leaves it at 0.
            Return _int_reserve0
        End Get
        Set(ByVal Value As Integer)
            _int_reserve0 = Value
        End Set
    End Property

    Public Property int_reserve1() As Integer
        Get
            Return _int_reserve1
        End Get
        Set(ByVal Value As Integer)
            _int_reserve1 = Value
        End Set
    End Property
    Public Property int_reserve2() As Integer
        Get
            Return _int_reserve2
        End Get
        Set(ByVal Value As Integer)
            _int_reserve2 = Value
        End Set
    End Property
    Public Property int_reserve3() As Integer
        Get
            Return _int_reserve3
        End Get
        Set(ByVal Value As Integer)
            _int_reserve3 = Value
        End Set
    End Property
    '予備 ここまで
    'Int ここまで

    '
    'ダミーコンストラクター
    '
    Public Sub New()
        'ダミー  何もしない 保存された設定がロードされる
    End Sub

End Class
