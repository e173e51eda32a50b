' Builds and shows an about box for the application. On load it lays out the title, version and
' icon controls, then calls GetOsInfo, which queries WMI for the OS name, version and build, for
' the size and free space of the drive the application runs from, and for physical memory, storing
' the results as formatted strings in private fields. The load handler then reads the service pack
' from the registry and joins everything into the multi-line text of lblSysInfo, so GetOsInfo must
' run before that text is built. A mouse press on the form, version label or icon, a key press, or
' a click on Label1 or Label2 closes the form.
Imports System.Management
Imports Microsoft.Win32
Public Class frmAbout
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region
    Private Const STR_UNIT As String = " キロバイト"
    Private Const STR_MUNIT As String = " メガバイト"
    Private Const LNG_UNIT As Integer = 1024
    Private strSumSpace As String
    Private strFreeSpace As String
    Private strMemorySum As String
    Private strFreeMemory As String

    Private strAppVersion As String

    ' OS情報取得
    Private sOsName As String                   ' OS名
    Private sOsVer As String                   ' OSのバージョン番号
    Private sOsBuild As String                  ' OSのビルド番号
    Private sRuntimeVer As String               ' ランタイムバージョン
    Private sDiskSize As String                 ' ドライブの容量
    Private sFreeSpace As String                ' ドライブの空物理容量
    Private sMemSize As String                  ' 全物理メモリ
    Private sMemFreeSpace As String             ' 利用可能物理メモリ
    Private sCd As String                       ' コンピュータ名

    Private Structure MEMORYSTATUS
        Public dwLength As Integer
        Public dwMemoryLoad As Integer
        Public dwTotalPhys As Integer
        Public dwAvailPhys As Integer
        Public dwTotalPageFile As Integer
        Public dwAvailPageFile As Integer
        Public dwTotalVirtual As Integer
        Public dwAvailVirtual As Integer
    End Structure


    Public Sub GetOsInfo()
        ' Any failing WMI call is skipped rather than raised, so a field whose query fails keeps
        ' its earlier value and the load handler still shows the form.
        On Error Resume Next

        Const FACTOR_GIGABYTE As Integer = 1024 * 1024 * 1024
        Const FACTOR_MEGABYTE As Integer = 1024 * 1024
        Const FACTOR_KILOBYTE As Integer = 1024


        Dim lDrive As String        ' ドライブ
        Dim objItems As ManagementObjectCollection = Nothing
        Dim ObjItem As ManagementObject
        Dim objOsClass As ManagementClass
        Dim objLDisk As ManagementObject

        Dim llngDiskSize As ULong   ' ドライブの容量
        Dim llngFreeSpace As ULong  ' ドライブの空物理容量
        Dim lintFactor As Integer   ' 物理容量単位用

        ' ドライブから情報取得
        lDrive = Mid(App.AppPath, 1, 2)
        ' The drive is the first two characters of App.AppPath, for example "C:" when the
        ' application lives under "C:\", and it becomes the WMI key Win32_LogicalDisk="C:".
        objOsClass = New ManagementClass("Win32_OperatingSystem")
        objItems = objOsClass.GetInstances()
        objLDisk = New ManagementObject("Win32_LogicalDisk=""" & lDrive & """")
        llngDiskSize = CType(objLDisk.Properties("Size").Value, ULong)
        llngFreeSpace = CType(objLDisk.Properties("FreeSpace").Value, ULong)
        ' WMI reports disk sizes in bytes, so dividing by 1024 * 1024 gives megabytes; 2147483648
        ' bytes formats as "2,048.00".
        lintFactor = FACTOR_MEGABYTE    ' メガバイト単位

        ' If reading Size failed, llngDiskSize stays 0 and "#,###.00" renders it as ".00", which
        ' the load handler checks for.
        sDiskSize = Format(llngDiskSize / lintFactor, "#,###.00")
        sFreeSpace = Format(llngFreeSpace / lintFactor, "#,###.00")
        ' Returns the runtime version string, such as "v4.0.30319".
        sRuntimeVer = System.Runtime.InteropServices.RuntimeEnvironment.GetSystemVersion()

        'OSから情報取得
        For Each ObjItem In objItems
            ' Each instance overwrites the same fields, so with several instances the last one
            ' enumerated is the one shown.
            sOsName = ObjItem("caption").ToString                               'OS名
            sOsVer = ObjItem("version").ToString                                'OSのバージョン番号
            sOsBuild = ObjItem("buildnumber").ToString                          'OSのビルド番号  
            '物理メモリのサイズ計算
            sMemSize = Format(CLng(ObjItem("TotalVisibleMemorySize").ToString) / FACTOR_KILOBYTE, "#,###.00")
            ' TotalVisibleMemorySize and FreePhysicalMemory come in kilobytes, so dividing by 1024
            ' gives megabytes; 4194304 becomes "4,096.00".
            sMemFreeSpace = Format(CLng(ObjItem("FreePhysicalMemory").ToString) / FACTOR_KILOBYTE, "#,###.00")
        Next

    End Sub
    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strServicePack As String
        Dim strSysInfo As String
        Dim strTmpMegaUnit As String

        strTmpMegaUnit = "メガバイト"
        Me.Text = "フレックスタイムスタンプ のバージョン情報"

        ' Requires the form to be shown with a frmMain as its Owner; a missing or different owner
        ' makes this cast fail.
        picIcon.Image = CType(Owner, frmMain).Icon.ToBitmap()

        'サイズ調整
        With lblTitle
            .Left = 0
            .Top = 10
            ' Spanning the full form width lets the label's text alignment position the title
            ' across the whole window.
            .Width = Me.Width
            .Height = 25
            .Text = "フレックスタイムスタンプ"
        End With

        With lblMyVersion
            .Left = 0
            .Top = 34
            .Width = Me.Width
            .Height = 16
            .Text = "Version " & App.AppVersionInfo & "." & App.AppBuildNo
        End With

        With picIcon
            .Left = 6
            .Top = 6
            .Width = 32
            .Height = 32
        End With

        GetOsInfo()

        ' OSのサービスパック情報
        strServicePack = ""
        Try
            ' Opened read-only; a missing key leaves strServicePack empty, and any exception is
            ' swallowed so the about box still appears.
            regkey = Registry.LocalMachine.OpenSubKey( _
            "SOFTWARE\Microsoft\Windows NT\CurrentVersion", False)

            If Not regkey Is Nothing Then
                ' A missing CSDVersion value yields "" and the leading space is added only when a
                ' value exists, so no stray space follows the build number.
                strServicePack = CStr(regkey.GetValue("CSDVersion", ""))
                If strServicePack <> "" Then
                    strServicePack = " " & strServicePack
                End If
                regkey.Close()
            End If
        Catch ex As Exception
            'NOP
        End Try

        ' マシン情報
        strSysInfo = sOsName + vbCrLf & _
                  "Version " + sOsVer + " (Build " + sOsBuild + ") " + strServicePack + vbCrLf & _
                  "Microsoft .NET Framework Version: " & sRuntimeVer + vbCrLf

        ' ".00" is what a zero disk size formats to, so it stands for a failed drive query.
        If sDiskSize = ".00" Then
            strSysInfo = strSysInfo & vbCrLf & "ドライブ容量は取得できませんでした"
        Else
            strSysInfo = strSysInfo & vbCrLf & sCd & "ドライブ全容量 " & sDiskSize & strTmpMegaUnit
            strSysInfo = strSysInfo & vbCrLf & sCd & "ドライブ空容量 " & sFreeSpace & strTmpMegaUnit
        End If

        strSysInfo = strSysInfo & vbCrLf & "全物理メモリ " & sMemSize & strTmpMegaUnit
        strSysInfo = strSysInfo & vbCrLf & "利用可能物理メモリ " & sMemFreeSpace & strTmpMegaUnit

        strSysInfo = strSysInfo & vbCrLf & vbCrLf & "Copyright(c) solroNix(C) All rights reserved."

        With lblSysInfo
            .Left = 0
            .Top = 60
            .Width = Me.Width
            .Height = 160
            .Text = strSysInfo
        End With

    End Sub

    ''' <summary>
    ''' One handler covers the form, version label and icon, so pressing the mouse on any of them
    ''' dismisses the box.
    ''' </summary>
    Private Sub About_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, lblMyVersion.MouseDown, picIcon.MouseDown
        Me.Close()
    End Sub

    Private Sub About_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Me.Close()
    End Sub


    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Me.Close()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Me.Close()
    End Sub
End Class
