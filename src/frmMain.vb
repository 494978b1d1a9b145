' Runs a find-and-replace of one string across every file in a chosen folder that matches the
' extension filter. Load and Shown restore the window bounds and the last options from
' My.Settings. On Exec, CheckInput validates the inputs, the file list is built from the extension
' patterns, and each file is read and written with the encoding from SelectedEncode. Each outcome
' is logged using GetRelativePath, and SaveOptions then stores the options for the next run.
' FormClosing stores the window bounds.
Imports System.IO
Imports System.Text

Public Class frmMain
  Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    ' These bounds are the ones FormClosing saved at the end of the previous session.
    Me.Location = My.Settings.Location
    Me.Size = My.Settings.Size
  End Sub

  Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    ' フォーム初期化
    InitForm()
  End Sub

  Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Bounds are saved only from the Normal state, so closing while minimized or maximized leaves
    ' the last normal bounds for Load to restore.
    If Me.WindowState = FormWindowState.Normal Then
      My.Settings.Location = Me.Location
      My.Settings.Size = Me.Size
    End If
  End Sub

  Private Sub lblHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHelp.Click
    Help.ShowHelp(Me, hppMain.HelpNamespace, "window.html")
  End Sub

  Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
    ' フォルダ選択
    fbdFolder.SelectedPath = txtFolder.Text
    If fbdFolder.ShowDialog() = Windows.Forms.DialogResult.OK Then txtFolder.Text = fbdFolder.SelectedPath
  End Sub

  Private Sub chkExtention_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExtention.CheckedChanged
    ' btnExec also checks chkExtention itself, so text left in a disabled box is ignored.
    txtExtention.Enabled = chkExtention.Checked
  End Sub

  Private Sub btnClearS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearS.Click
    ' 検索テキスト クリア
    txtSearch.Text = String.Empty
  End Sub

  Private Sub btnClearR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearR.Click
    ' 置換テキスト クリア
    txtReplace.Text = String.Empty
  End Sub

  Private Sub btnExec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExec.Click
    Dim targetFile As String        ' 置換対象ファイル
    Dim txtSource As String         ' ファイル読込結果
    Dim txtDest As String           ' 置換結果
    Dim fAttr As FileAttributes     ' ファイル属性
    Dim bReadOnly As Boolean        ' 読み取り専用フラグ
    Dim extList() As String         ' 指定拡張子

    Dim cntAll As Integer           ' 全体ファイル数
    Dim cntReplace As Integer       ' 置換ファイル数


    Dim Message As New List(Of String)
    Dim allFiles() As String
    Dim sOption As System.IO.SearchOption
    Dim extention As String
    Dim i As Integer

    Dim sError As String = String.Empty

    ' 入力チェック
    If CheckInput(sError) = False Then
      MsgBox(sError, MsgBoxStyle.Exclamation, "エラー")
      Exit Sub
    End If
    ' The form is disabled so a second run cannot start mid-loop, and Finally re-enables it even
    ' after an exception.
    Me.Enabled = False

    Try
      ' 拡張子フィルタ
      extList = New String() {"*.*"}
      If chkExtention.Checked = True AndAlso txtExtention.Text.Trim.Equals(String.Empty) = False Then
        ' Empty entries from repeated or trailing spaces are dropped, so "txt  vb " gives "*.txt" and "*.vb".
        extList = txtExtention.Text.Split(New String() {" "}, StringSplitOptions.RemoveEmptyEntries)
        For i = 0 To UBound(extList)
          extList(i) = "*." & extList(i).Trim
        Next
      End If

      ' オプション設定
      sOption = If(chkSubFolder.Checked = True, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly)
      ' 対象ファイル取得
      ReDim allFiles(-1)
      For Each extention In extList
        ' A file matched by two patterns, such as "txt txt", is listed once.
        allFiles = allFiles.Union(Directory.EnumerateFiles(txtFolder.Text, extention, sOption)).ToArray()
      Next
      ' Sorting makes the report list files in path order rather than pattern order.
      Array.Sort(allFiles)

      ' ファイル数
      cntAll = allFiles.Count()
      cntReplace = 0

      ' ファイル検索ループ
      For Each targetFile In allFiles
        fAttr = File.GetAttributes(targetFile)
        bReadOnly = ((fAttr And FileAttributes.ReadOnly) = FileAttributes.ReadOnly)
        ' 読取専用のファイル
        If chkReadOnly.Checked = False AndAlso bReadOnly = True Then
          Message.Add("スキップ (読取専用): " & GetRelativePath(targetFile))
          Continue For
        End If

        ' ファイルオープン
        txtSource = File.ReadAllText(targetFile, SelectedEncode)

        ' 文字列置換
        txtDest = txtSource.Replace(txtSearch.Text, txtReplace.Text)
        ' 文字列置換なし
        If txtSource.Equals(txtDest) Then
          Message.Add("処理なし: " & GetRelativePath(targetFile))
          Continue For
        Else
          ' 読み込み専用解除
          If chkReadOnly.Checked = True AndAlso bReadOnly = True Then
            ' Only the ReadOnly bit is cleared, and it is not set again afterwards, so the file
            ' stays writable.
            File.SetAttributes(targetFile, (fAttr And (Not FileAttributes.ReadOnly)))
          End If
          ' 文字列書き込み
          File.WriteAllText(targetFile, txtDest, SelectedEncode)
          Message.Add("置換済: " & GetRelativePath(targetFile))
          cntReplace = cntReplace + 1
        End If
      Next
      Message.Add(" ")
      ' The total counts skipped and unchanged files too, e.g. 10 files with 3 rewritten gives
      ' "10件中3件".
      Message.Add(cntAll.ToString & "件中" & cntReplace.ToString & "件の置換を実行")

      ' レポート表示チェック
      If chkReport.Checked = True Then
        My.Forms.frmReport.Message = Message
        My.Forms.frmReport.ShowDialog()
      Else
        MsgBox("置換処理完了", MsgBoxStyle.Information, "完了")
      End If

    Catch ex As Exception
      ' An exception ends the loop, but files already written keep their new contents.
      MsgBox(ex.Message, MsgBoxStyle.Exclamation, "エラー")
    Finally
      Me.Enabled = True
    End Try
    ' オプション保存
    SaveOptions()
  End Sub

  Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click
    ' 終了処理
    Me.Close()
  End Sub

  Private Sub InitForm()
    ' 前回実行時のフォルダ情報を復元
    txtFolder.Text = My.Settings.TargetPath

    ' Each array index is the value stored in My.Settings.Encode, in the same order SaveOptions
    ' uses, so a stored value outside 0 to 4 would fail here.
    Dim enc(4) As RadioButton

    ' オプション復元
    enc(0) = rdoSjis
    enc(1) = rdoUtf8
    enc(2) = rdoUtf8N
    enc(3) = rdoUnicode
    enc(4) = rdoEuc
    enc(My.Settings.Encode).Checked = True
    chkSubFolder.Checked = My.Settings.SubFolder
    chkReadOnly.Checked = My.Settings.RdOnly
    chkExtention.Checked = My.Settings.SelExt
    txtExtention.Text = My.Settings.ExtList
    chkReport.Checked = My.Settings.ShowReport
  End Sub

  Private Sub SaveOptions()
    ' 対象フォルダを保存
    My.Settings.TargetPath = txtFolder.Text

    ' 文字コード設定
    My.Settings.Encode = If(rdoSjis.Checked, 0, If(rdoUtf8.Checked, 1, If(rdoUtf8N.Checked, 2, If(rdoUnicode.Checked, 3, 4))))
    My.Settings.SubFolder = chkSubFolder.Checked
    My.Settings.RdOnly = chkReadOnly.Checked
    My.Settings.SelExt = chkExtention.Checked
    My.Settings.ExtList = txtExtention.Text
    My.Settings.ShowReport = chkReport.Checked
  End Sub

  ''' <summary>
  ''' The checks run in order, and only the first failure's message is returned through Msg.
  ''' </summary>
  Private Function CheckInput(ByRef Msg As String) As Boolean
    CheckInput = False
    ' フォルダチェック
    If txtFolder.Text.Trim.Equals(String.Empty) Then
      Msg = "フォルダが選択されていません"
      Exit Function
    End If
    ' 存在チェック
    If Directory.Exists(txtFolder.Text) = False Then
      Msg = "指定されたフォルダが存在しません"
      Exit Function
    End If
    ' 検索文字列
    If txtSearch.Text.Equals(String.Empty) Then
      Msg = "検索文字列が指定されていません"
      Exit Function
    End If
    Return True
  End Function

  Private Function SelectedEncode() As Encoding
    ' Encoding.Default is kept only when no radio button is checked.
    SelectedEncode = Encoding.Default
    Select Case True
      Case rdoSjis.Checked
        SelectedEncode = Encoding.GetEncoding("Shift_JIS")
      Case rdoUtf8.Checked
        ' True writes a byte order mark, while the UTF-8N choice below writes none.
        SelectedEncode = New UTF8Encoding(True)
      Case rdoUtf8N.Checked
        SelectedEncode = New UTF8Encoding(False)
      Case rdoUnicode.Checked
        ' Encoding.Unicode is UTF-16 little-endian.
        SelectedEncode = Encoding.Unicode
      Case rdoEuc.Checked
        SelectedEncode = Encoding.GetEncoding("EUC-JP")
    End Select
    Return SelectedEncode

  End Function

  Private Function GetRelativePath(ByVal Path As String) As String
    ' With folder "C:\work" or "C:\work\", "C:\work\a\b.txt" becomes "a\b.txt", and with "C:\", "C:\a.txt" becomes "a.txt".
    Return Path.Replace(txtFolder.Text.TrimEnd("\"c) & "\", "")
  End Function

End Class
