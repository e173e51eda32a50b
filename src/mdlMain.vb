' Shared module state for the application: display constants, registry and INI locations, the
' single clsConfig settings instance, the date display format, per-row colours and executable
' information. GetAppInfo fills the App structure from the running assembly, so App's fields stay
' empty until it has been called.
Imports Microsoft.VisualBasic.FileIO
Imports VB = Microsoft.VisualBasic

Module mdlMain

#Region " 一般定数 "
    Public Const DSP_SHLOGO As String = "Copyright(c) solroNix(C) All rights reserved."
    Public Const DSP_ADDRESS As String = "Address : "
    Public Const DSP_EMAIL As String = ""
#End Region

#Region " レジストリ対応箇所 "
    Public regkey As Microsoft.Win32.RegistryKey
    Public INI_FILENAME As String
    Public helpfile As String
#End Region

    ''' <summary>
    ''' Created once at module load. Form handlers read and write filter flags and time presets on
    ''' this instance.
    ''' </summary>
    Public appSettings As New clsConfig

#Region " アプリ制御 "
    Public Const APP_TITLE As String = "フレックスタイムスタンプ"
#End Region

    Public WorkPath As String

    ''' <summary>
    ''' Four-digit year, abbreviated weekday in parentheses and 24-hour time. The weekday name
    ''' depends on the current culture.
    ''' </summary>
    Public Const DATE_FORMAT As String = "yyyy/MM/dd(ddd) HH:mm:ss"

    ''' <summary>
    ''' Ten entries, all black at startup.
    ''' </summary>
    Public cRowColor As Color() = {Color.Black, Color.Black, Color.Black, Color.Black, Color.Black, _
                                   Color.Black, Color.Black, Color.Black, Color.Black, Color.Black}

#Region " バージョン情報獲得用 "

    Structure AppInfo
        Dim AppPath As String               ' [call]EXEのフォルダ
        Dim AppEXEName As String            ' [call]EXE名
        Dim AppEXEFullPathName As String    ' フルパス付きEXE名
        Dim AppVersionInfo As String        ' バージョン情報
        Dim AppBuildNo As String            ' ビルドNo
    End Structure

    Public App As AppInfo

    ''' <summary>
    ''' Location gives the executable's full path. The folder and the extensionless name are derived
    ''' from it. The version text keeps only Major.Minor, the build number is stored separately, and
    ''' the revision is dropped.
    ''' </summary>
    Public Sub GetAppInfo()
        Dim oAssembly As Reflection.Assembly
        Dim oFile As IO.FileInfo
        Dim oVer As Version
        Dim sVer As String

        oFile = New IO.FileInfo(Reflection.Assembly.GetExecutingAssembly.Location)
        App.AppPath = oFile.DirectoryName
        App.AppEXEFullPathName = Reflection.Assembly.GetExecutingAssembly.Location
        App.AppEXEName = IO.Path.GetFileNameWithoutExtension(App.AppEXEFullPathName)

        oAssembly = System.Reflection.Assembly.GetExecutingAssembly()
        oVer = oAssembly.GetName().Version
        sVer = oVer.Major.ToString
        sVer &= "." & oVer.Minor.ToString
        App.AppVersionInfo = sVer
        App.AppBuildNo = oVer.Build.ToString()
    End Sub

#End Region

End Module
