Imports System.Linq
Imports System.Threading

' 本体は共有の設定 (appSettings, WorkPath) を持つので,テストは順に実行する
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' テスト共通: 作業フォルダの作成,本体の起動・再起動,モーダルな画面への応答
''' </summary>
Friend Module TestHelper

    ''' <summary>メッセージボックスへの応答</summary>
    Friend ReadOnly Yes As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Yes
    ''' <summary>
    ''' Setting DialogResult on a form shown modally closes it with that result.
    ''' </summary>
    Friend ReadOnly Ok As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK

    ''' <summary>
    ''' ファイル名と更新日時の組からテスト用フォルダを作る.名前に / を含めばサブフォルダに作る
    ''' </summary>
    Friend Function NewFolder(ParamArray files() As Object) As String
        ' A GUID in "N" format (32 hex digits, no hyphens) gives each call its own folder under
        ' the temp path.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "flexts_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        ' Arguments are read in pairs, name then time, so an odd count runs past the end of the
        ' array at files(i + 1).
        For i As Integer = 0 To files.Length - 1 Step 2
            Dim file As String = Path.Combine(dir, CStr(files(i)))
            ' Creating the parent folder lets names such as "sub/c.txt" work; for top-level names
            ' it is the test folder, which already exists.
            Directory.CreateDirectory(Path.GetDirectoryName(file))
            ' Each file's content is its own name, so no file is empty.
            IO.File.WriteAllText(file, CStr(files(i)))
            ' The write time is set after writing, because writing the file would otherwise
            ' overwrite it with the current time.
            IO.File.SetLastWriteTime(file, CDate(files(i + 1)))
        Next
        Return dir
    End Function

    ''' <summary>設定ファイル (exe と同じフォルダの <exe 名>.config)</summary>
    Friend Function ConfigFile() As String
        ' GetAppInfo is called first so that App.AppPath and App.AppEXEName are filled in before
        ' they are used.
        GetAppInfo()
        Return Path.Combine(App.AppPath, App.AppEXEName & ".config")
    End Function

    ''' <summary>
    ''' 設定ファイルなしで folder を開いて起動する.setup で起動前の設定を変えられる
    ''' </summary>
    Friend Function Start(folder As String, Optional setup As Action(Of clsConfig) = Nothing) As frmMain
        ' Deleting the settings file (File.Delete does not fail if it is missing) makes each Start
        ' begin without saved settings.
        IO.File.Delete(ConfigFile())
        ' A fresh shared configuration opening the given folder is created; setup changes it
        ' before the form is constructed and reads it.
        clsConfig.Instance = New clsConfig With {.OpenFolder0 = folder}
        If setup IsNot Nothing Then setup(clsConfig.Instance)
        Return Show(New frmMain)
    End Function

    ''' <summary>閉じて (設定ファイルを保存して) 設定ファイルから起動し直す</summary>
    Friend Function Restart(f As frmMain) As frmMain
        ' Close must come first so the settings are written before the shared configuration is
        ' dropped and reloaded.
        f.Close()
        clsConfig.Instance = Nothing
        Return Show(New frmMain)
    End Function

    Private Function Show(f As frmMain) As frmMain
        f.Show()
        ' DoEvents runs any pending window messages so that startup work has finished before the
        ' test inspects the form.
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>ファイル名の列</summary>
    Friend Function Names(f As frmMain) As String()
        ' The names are sorted so that assertions do not depend on the list's own order.
        Return f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s).ToArray()
    End Function

    ''' <summary>name の行を選択してフォーカスを置く</summary>
    Friend Function SelectOnly(f As frmMain, name As String) As ListViewItem
        Dim item As ListViewItem = Nothing
        For Each i As ListViewItem In f.ListView1.Items
            ' Every other row is deselected, so only the named row stays selected.
            i.Selected = (i.Text = name)
            If i.Selected Then item = i
        Next
        ' If no row has the name, item is Nothing and this line throws.
        item.Focused = True
        Return item
    End Function

    ''' <summary>
    ''' これから開くモーダルな画面に順に応答しながら action を実行し,応答した画面の数を返す
    ''' </summary>
    Friend Function Answering(action As Action, ParamArray answers() As Action(Of Form)) As Integer
        ' Windows already open before the action are recorded so that they are never answered.
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim done As New List(Of Form)
        ' A Windows Forms timer ticks on the UI thread, so it keeps running while the action waits
        ' inside a modal dialog's message loop.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   ' A window is answered only if it is visible, new, not yet
                                   ' answered, and answers remain; answers go to windows in the
                                   ' order they are seen. Any window beyond the last answer is
                                   ' left open.
                                   If f.Visible AndAlso Not before.Contains(f) AndAlso Not done.Contains(f) AndAlso done.Count < answers.Length Then
                                       Dim answer As Action(Of Form) = answers(done.Count)
                                       done.Add(f)
                                       ' 応答の中で次の画面が開いてもタイマーが止まらないように後で実行する
                                       f.BeginInvoke(Sub() answer(f))
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            ' The timer stops in Finally, so windows opened after the action are never answered,
            ' even if the action throws.
            t.Stop()
        End Try
        Return done.Count
    End Function

End Module
