''' <summary>
''' UI tests that start the real program through its entry point and drive its windows from timer
''' callbacks that run inside the program's own message loop. WhenOpen polls the open forms until
''' one matches, then runs a handler once. RunProgram hands the main window to a job, blocks until
''' the loop ends and rethrows the first recorded failure. Answer must be queued before the click
''' that shows a modal box, because that click blocks until the box closes. Settings are written
''' before RunProgram so the main window loads them when it starts, and every test gets its own work
''' folder.
''' </summary>
Public Class FormTests
  Implements IDisposable

  ' 作業フォルダ。Mono のフォルダ選択ダイアログはホーム以下のフォルダしか開けないので、ホームに作る。
  Private ReadOnly dir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "MultiRepTest" & Guid.NewGuid().ToString("N"))
  ''' <summary>
  ''' Holds the first exception raised by any handler, so later failures cannot hide the original
  ''' cause.
  ''' </summary>
  Private failure As Exception

  Public Sub New()
    Directory.CreateDirectory(dir)
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    Directory.Delete(dir, True)
  End Sub

  ' match に合うフォームが開いたら一度だけ act に渡し、まだ開いていれば閉じる（Mono は無効なフォームを閉じないので有効に戻す）。失敗は RunProgram の後で投げ直す。
  Private Sub WhenOpen(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form))
    ' A Forms timer ticks only while a message loop pumps on this thread, which is either the
    ' program's main loop or the loop of a modal box that is open.
    Dim t As New Timer() With {.Interval = 100}
    AddHandler t.Tick, Sub()
                         Dim opened = Application.OpenForms.Cast(Of Form)().FirstOrDefault(match)
                         If opened Is Nothing Then Exit Sub
                         ' The timer is disposed before act runs, so a modal loop that act starts
                         ' cannot tick this handler again and make it act a second time.
                         t.Dispose()
                         Try
                           act(opened)
                         Catch ex As Exception
                           failure = If(failure, ex)
                         End Try
                         ' Forms that act already closed are no longer visible and are skipped, so
                         ' Close is never called twice on them.
                         If opened.Visible Then opened.Enabled = True : opened.Close()
                       End Sub
    t.Start()
  End Sub

  ' プログラムを Main から起動し、メイン ウィンドウが開いたら job を実行する
  Private Sub RunProgram(ByVal job As Action(Of MultiRep.frmMain))
    ' Closing the main window after the job ends the program's message loop, which lets the Invoke
    ' below return.
    WhenOpen(Function(f) TypeOf f Is MultiRep.frmMain, Sub(f) job(f))
    ' An empty argument array is passed to Main, and the call blocks until the program's message
    ' loop finishes.
    GetType(MultiRep.frmMain).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
    ' The failure is rethrown with its original stack trace on the test thread, so the test
    ' framework reports assertions that failed inside timer callbacks.
    If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
  End Sub

  ' 次に開くモーダルのボックス（MsgBox、ShowDialog）を answer に渡す
  Private Sub Answer(ByVal answer As Action(Of Form))
    ' frmMain is not modal, so this matches only the next box opened with MsgBox or ShowDialog.
    WhenOpen(Function(f) f.Modal AndAlso f.Visible, answer)
  End Sub

  ' MsgBox の見出しと本文（Mono の MessageBox フォームは本文を非公開フィールドに持つ）
  Private Shared Function MsgText(ByVal box As Form) As String
    ' Returns "title:body". A box titled 完了 with the body 置換処理完了 gives "完了:置換処理完了".
    Return box.Text & ":" & box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
  End Function

  <Fact()> Public Sub Start_RestoresSavedBoundsFolderAndOptions()
    With MultiRep.My.Settings
      ' Encode 3 should select rdoUnicode. The encoding test shows the radio order Sjis, Utf8,
      ' Utf8N, Unicode, Euc, which maps to 0 through 4.
      .Location = New Point(30, 40) : .Size = New Size(500, 620) : .TargetPath = dir : .Encode = 3
      .SubFolder = True : .RdOnly = True : .SelExt = True : .ExtList = "txt vb" : .ShowReport = True
    End With
    RunProgram(Sub(main)
                 Assert.Equal("MultiRep2", main.Text)
                 Assert.Equal(New Rectangle(30, 40, 500, 620), main.Bounds)
                 Assert.Equal(dir, main.txtFolder.Text)
                 Assert.True(main.rdoUnicode.Checked)
                 Assert.True(main.chkSubFolder.Checked And main.chkReadOnly.Checked And main.chkExtention.Checked And main.chkReport.Checked)
                 Assert.True(main.txtExtention.Enabled)
                 Assert.Equal("txt vb", main.txtExtention.Text)
               End Sub)
  End Sub

  <Fact()> Public Sub Quit_SavesBoundsAndOptionsForTheNextStart()
    ' Reset starts from default settings, so the second run can only pass if the first run saved
    ' the changed values.
    MultiRep.My.Settings.Reset()
    RunProgram(Sub(main)
                 main.Bounds = New Rectangle(50, 60, 520, 600)
                 main.txtFolder.Text = dir : main.txtSearch.Text = "x"
                 main.rdoEuc.Checked = True : main.chkSubFolder.Checked = False
                 ' The handler is queued before the click, because btnExec shows the completion
                 ' box and waits inside it.
                 Answer(Sub(box) Assert.Equal("完了", box.Text))
                 main.btnExec.PerformClick()
                 main.btnQuit.PerformClick()
                 ' The quit click closes the form right away, so WhenOpen finds it no longer
                 ' visible and does not close it again.
                 Assert.True(main.IsDisposed)
               End Sub)
    ' Reload discards values held in memory and reads the saved ones, so the second run sees only
    ' what Quit stored.
    MultiRep.My.Settings.Reload()
    RunProgram(Sub(main)
                 Assert.Equal(New Rectangle(50, 60, 520, 600), main.Bounds)
                 Assert.True(main.rdoEuc.Checked)
                 Assert.False(main.chkSubFolder.Checked)
               End Sub)
  End Sub

  <Fact()> Public Sub Browse_OpensAtTheFolderAndTakesTheChosenOne()
    Dim chosen = Directory.CreateDirectory(Path.Combine(dir, "sub")).FullName
    Dim openedAt As String = Nothing
    MultiRep.My.Settings.TargetPath = dir
    RunProgram(Sub(main)
                 Answer(Sub(box)
                          Dim tree = box.Controls.OfType(Of TreeView)().First()
                          ' RealPath is bound late, so it is read from the folder dialog's node
                          ' without naming that node's type.
                          openedAt = CObj(tree.SelectedNode).RealPath
                          tree.SelectedNode.Expand()
                          ' The first child node is "sub", the only folder created inside dir.
                          tree.SelectedNode = tree.SelectedNode.Nodes(0)
                          box.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                        End Sub)
                 main.btnBrowse.PerformClick()
                 Assert.Equal(dir, openedAt)
                 Assert.Equal(chosen, main.txtFolder.Text)
               End Sub)
  End Sub

  <Fact()> Public Sub ExtentionCheckAndClearButtons()
    RunProgram(Sub(main)
                 ' The check box is toggled twice, so both states are tested whatever the starting
                 ' value is.
                 For i = 1 To 2
                   main.chkExtention.Checked = Not main.chkExtention.Checked
                   Assert.Equal(main.chkExtention.Checked, main.txtExtention.Enabled)
                 Next
                 main.txtSearch.Text = "a" : main.txtReplace.Text = "b"
                 main.btnClearS.PerformClick()
                 Assert.Equal("", main.txtSearch.Text)
                 main.btnClearR.PerformClick()
                 Assert.Equal("", main.txtReplace.Text)
               End Sub)
  End Sub

  <Fact()> Public Sub Exec_WarnsOnEachInputCheckAndChangesNothing()
    Dim target = Path.Combine(dir, "a.txt")
    File.WriteAllText(target, "abc")
    ' A marker value that shows a rejected run does not save the typed folder.
    MultiRep.My.Settings.TargetPath = "saved"
    RunProgram(Sub(main)
                 ' Each case holds a folder, a search string and the expected warning: no folder,
                 ' a missing folder, then an empty search.
                 For Each c In {({"", "a", "フォルダが選択されていません"}), ({dir & "/none", "a", "指定されたフォルダが存在しません"}), ({dir, "", "検索文字列が指定されていません"})}
                   main.txtFolder.Text = c(0) : main.txtSearch.Text = c(1) : main.txtReplace.Text = "X"
                   Dim shown As String = Nothing
                   Answer(Sub(box) shown = MsgText(box))
                   main.btnExec.PerformClick()
                   Assert.Equal("エラー:" & c(2), shown)
                 Next
               End Sub)
    Assert.Equal("abc", File.ReadAllText(target))
    Assert.Equal("saved", MultiRep.My.Settings.TargetPath)
  End Sub

  <Fact()> Public Sub Exec_ReplacesMatchingFilesSkipsReadOnlyAndReportsEachRun()
    ' c.log is excluded by the extension list, n.txt has no "foo", r.txt is read-only and
    ' sub/d.txt is reached only through SubFolder.
    For Each name In {"a.txt", "b.vb", "c.log", "n.txt", "r.txt", "sub/d.txt"}
      Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(dir, name)))
      File.WriteAllText(Path.Combine(dir, name), If(name = "n.txt", "bar", "foo 日本"))
    Next
    Dim readOnlyFile = Path.Combine(dir, "r.txt")
    File.SetAttributes(readOnlyFile, FileAttributes.ReadOnly)
    With MultiRep.My.Settings
      ' Encode 2 selects UTF-8 without a BOM, which the check on sub/d.txt relies on.
      .TargetPath = dir : .Encode = 2 : .SubFolder = True : .RdOnly = False : .SelExt = True : .ExtList = "txt vb" : .ShowReport = True
    End With
    Dim reports As New List(Of String())
    RunProgram(Sub(main)
                 main.txtSearch.Text = "foo" : main.txtReplace.Text = "ばー"
                 ' The first run skips r.txt. The second run includes it, and by then r.txt is the
                 ' only file still containing "foo".
                 For Each withReadOnly In {False, True}
                   main.chkReadOnly.Checked = withReadOnly
                   Answer(Sub(box)
                            reports.Add(CType(box, MultiRep.frmReport).lstReport.Items.Cast(Of String)().ToArray())
                            CType(box, MultiRep.frmReport).btnClose.PerformClick()
                          End Sub)
                   main.btnExec.PerformClick()
                 Next
                 ' 開けないファイルで止まったら、エラーを表示してウィンドウはまた使える
                 Using File.Open(Path.Combine(dir, "a.txt"), FileMode.Open, FileAccess.Read, FileShare.None)
                   Dim shown As String = Nothing
                   Answer(Sub(box) shown = MsgText(box))
                   main.btnExec.PerformClick()
                   Assert.StartsWith("エラー:", shown)
                 End Using
                 Assert.True(main.Enabled)
               End Sub)
    Dim p = dir & "/"
    ' The expected report lists the files in path order, then a blank line, then the total. Here 5
    ' files match txt or vb and 3 are replaced (a, b, d). In the second run only r.txt is
    ' replaced.
    Assert.Equal({"置換済: " & p & "a.txt", "置換済: " & p & "b.vb", "処理なし: " & p & "n.txt", "スキップ (読取専用): " & p & "r.txt",
                  "置換済: " & p & "sub/d.txt", " ", "5件中3件の置換を実行"}, reports(0))
    Assert.Equal({"処理なし: " & p & "a.txt", "処理なし: " & p & "b.vb", "処理なし: " & p & "n.txt", "置換済: " & p & "r.txt",
                  "処理なし: " & p & "sub/d.txt", " ", "5件中1件の置換を実行"}, reports(1))
    Assert.Equal(Encoding.UTF8.GetBytes("ばー 日本"), File.ReadAllBytes(Path.Combine(dir, "sub/d.txt")))
    Assert.Equal("foo 日本", File.ReadAllText(Path.Combine(dir, "c.log")))
    Assert.Equal("ばー 日本", File.ReadAllText(readOnlyFile))
    ' Writing the read-only file also clears its ReadOnly attribute.
    Assert.Equal(FileAttributes.Normal, File.GetAttributes(readOnlyFile) And (FileAttributes.Normal Or FileAttributes.ReadOnly))
    Assert.True(MultiRep.My.Settings.RdOnly)
  End Sub

  <Fact()> Public Sub Exec_ReadsAndWritesEachEncoding()
    Dim target = Path.Combine(dir, "e.txt")
    Dim shown As String = Nothing
    ' With ShowReport off, only the completion box appears. With SelExt off, e.txt is taken
    ' whatever its extension.
    MultiRep.My.Settings.TargetPath = dir : MultiRep.My.Settings.ShowReport = False : MultiRep.My.Settings.SelExt = False
    RunProgram(Sub(main)
                 main.txtSearch.Text = "foo" : main.txtReplace.Text = "ばー"
                 For Each c In {Tuple.Create(main.rdoSjis, Encoding.GetEncoding(932)), Tuple.Create(main.rdoUtf8, CType(New UTF8Encoding(True), Encoding)),
                                Tuple.Create(main.rdoUtf8N, CType(New UTF8Encoding(False), Encoding)), Tuple.Create(main.rdoUnicode, Encoding.Unicode),
                                Tuple.Create(main.rdoEuc, Encoding.GetEncoding(51932))}
                   File.WriteAllText(target, "日本語 foo", c.Item2)
                   c.Item1.Checked = True
                   Answer(Sub(box) shown = MsgText(box))
                   main.btnExec.PerformClick()
                   ' UTF8Encoding(True) and Unicode write a preamble, while UTF8Encoding(False),
                   ' 932 and 51932 return an empty one.
                   Assert.Equal(c.Item2.GetPreamble().Concat(c.Item2.GetBytes("日本語 ばー")), File.ReadAllBytes(target))
                 Next
               End Sub)
    Assert.Equal("完了:置換処理完了", shown)
    ' EUC was selected last, which gives Encode 4.
    Assert.Equal(4, MultiRep.My.Settings.Encode)
  End Sub

  <Fact()> Public Sub Help_AsksTheViewerForWindowHtmlInTheBuiltHelpFile()
    Dim viewer = Path.Combine(dir, "viewer")
    Dim asked = Path.Combine(dir, "asked")
    ' The script writes the viewer's working folder and first argument to a temp file, then
    ' renames it, so the file appears only once both lines are written.
    File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "pwd > '" & asked & ".tmp'; echo ""$1"" >> '" & asked & ".tmp'; mv '" & asked & ".tmp' '" & asked & "'" & vbLf)
    Process.Start("chmod", "+x " & viewer).WaitForExit()
    Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
    Dim exeDir = Path.GetDirectoryName(GetType(MultiRep.frmMain).Assembly.Location)
    Environment.CurrentDirectory = exeDir
    ' Label has no PerformClick, so the protected OnClick is called through reflection.
    RunProgram(Sub(main) GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.lblHelp, {EventArgs.Empty}))
    ' The viewer runs as a separate process, so the test waits up to about ten seconds for its
    ' output.
    For i = 1 To 100
      If File.Exists(asked) Then Exit For
      Threading.Thread.Sleep(100)
    Next
    Dim lines = File.ReadAllLines(asked)
    ' The argument has the form file::topic, and the file part may be relative to the working
    ' folder the script recorded.
    Dim parts = lines(1).Replace("\", "/").Split({"::"}, StringSplitOptions.None)
    Assert.Equal(Path.Combine(exeDir, "MultiRep.chm"), Path.GetFullPath(Path.Combine(lines(0), parts(0))))
    Assert.Equal("/window.html", parts(1))
    ' enum_chmLib lists the entries of the help file, so the requested topic must exist in the
    ' built file.
    Dim list = Process.Start(New ProcessStartInfo("enum_chmLib", parts(0)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
    Assert.Contains(vbTab & "/window.html", list.StandardOutput.ReadToEnd())
  End Sub
End Class
