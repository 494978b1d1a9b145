<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
  Inherits System.Windows.Forms.Form

  'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Windows フォーム デザイナで必要です。
  Private components As System.ComponentModel.IContainer

  'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
  'Windows フォーム デザイナを使用して変更できます。  
  'コード エディタを使って変更しないでください。
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.lblHelp = New System.Windows.Forms.Label()
    Me.btnBrowse = New System.Windows.Forms.Button()
    Me.txtFolder = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.chkReport = New System.Windows.Forms.CheckBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.txtExtention = New System.Windows.Forms.TextBox()
    Me.chkExtention = New System.Windows.Forms.CheckBox()
    Me.chkReadOnly = New System.Windows.Forms.CheckBox()
    Me.chkSubFolder = New System.Windows.Forms.CheckBox()
    Me.rdoEuc = New System.Windows.Forms.RadioButton()
    Me.rdoUnicode = New System.Windows.Forms.RadioButton()
    Me.rdoUtf8 = New System.Windows.Forms.RadioButton()
    Me.rdoSjis = New System.Windows.Forms.RadioButton()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
    Me.btnClearS = New System.Windows.Forms.Button()
    Me.txtSearch = New System.Windows.Forms.TextBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.btnClearR = New System.Windows.Forms.Button()
    Me.txtReplace = New System.Windows.Forms.TextBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.btnExec = New System.Windows.Forms.Button()
    Me.btnQuit = New System.Windows.Forms.Button()
    Me.fbdFolder = New System.Windows.Forms.FolderBrowserDialog()
    Me.hppMain = New System.Windows.Forms.HelpProvider()
    Me.rdoUtf8N = New System.Windows.Forms.RadioButton()
    Me.Panel1.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainer1.Panel1.SuspendLayout()
    Me.SplitContainer1.Panel2.SuspendLayout()
    Me.SplitContainer1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Panel1.Controls.Add(Me.lblHelp)
    Me.Panel1.Controls.Add(Me.btnBrowse)
    Me.Panel1.Controls.Add(Me.txtFolder)
    Me.Panel1.Controls.Add(Me.Label1)
    Me.Panel1.Location = New System.Drawing.Point(12, 12)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(443, 56)
    Me.Panel1.TabIndex = 0
    '
    'lblHelp
    '
    Me.lblHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblHelp.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblHelp.Image = CType(resources.GetObject("lblHelp.Image"), System.Drawing.Image)
    Me.lblHelp.Location = New System.Drawing.Point(427, 0)
    Me.lblHelp.Name = "lblHelp"
    Me.lblHelp.Size = New System.Drawing.Size(16, 16)
    Me.lblHelp.TabIndex = 3
    '
    'btnBrowse
    '
    Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnBrowse.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.btnBrowse.Location = New System.Drawing.Point(404, 25)
    Me.btnBrowse.Name = "btnBrowse"
    Me.btnBrowse.Size = New System.Drawing.Size(34, 27)
    Me.btnBrowse.TabIndex = 2
    Me.btnBrowse.Text = "..."
    Me.btnBrowse.UseVisualStyleBackColor = True
    '
    'txtFolder
    '
    Me.txtFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtFolder.Location = New System.Drawing.Point(7, 26)
    Me.txtFolder.Name = "txtFolder"
    Me.txtFolder.ReadOnly = True
    Me.txtFolder.Size = New System.Drawing.Size(391, 25)
    Me.txtFolder.TabIndex = 1
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(4, 4)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(109, 18)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "対象フォルダ(&F)："
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.Controls.Add(Me.rdoUtf8N)
    Me.GroupBox1.Controls.Add(Me.chkReport)
    Me.GroupBox1.Controls.Add(Me.Label3)
    Me.GroupBox1.Controls.Add(Me.txtExtention)
    Me.GroupBox1.Controls.Add(Me.chkExtention)
    Me.GroupBox1.Controls.Add(Me.chkReadOnly)
    Me.GroupBox1.Controls.Add(Me.chkSubFolder)
    Me.GroupBox1.Controls.Add(Me.rdoEuc)
    Me.GroupBox1.Controls.Add(Me.rdoUnicode)
    Me.GroupBox1.Controls.Add(Me.rdoUtf8)
    Me.GroupBox1.Controls.Add(Me.rdoSjis)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Location = New System.Drawing.Point(13, 75)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(442, 168)
    Me.GroupBox1.TabIndex = 1
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "オプション(&O)"
    '
    'chkReport
    '
    Me.chkReport.AutoSize = True
    Me.chkReport.Location = New System.Drawing.Point(10, 136)
    Me.chkReport.Name = "chkReport"
    Me.chkReport.Size = New System.Drawing.Size(177, 22)
    Me.chkReport.TabIndex = 10
    Me.chkReport.Text = "結果レポートを表示する(&T)"
    Me.chkReport.UseVisualStyleBackColor = True
    '
    'Label3
    '
    Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.Red
    Me.Label3.Location = New System.Drawing.Point(352, 134)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(74, 17)
    Me.Label3.TabIndex = 9
    Me.Label3.Text = "※空白区切り"
    '
    'txtExtention
    '
    Me.txtExtention.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtExtention.Enabled = False
    Me.txtExtention.Location = New System.Drawing.Point(169, 106)
    Me.txtExtention.Name = "txtExtention"
    Me.txtExtention.Size = New System.Drawing.Size(257, 25)
    Me.txtExtention.TabIndex = 9
    '
    'chkExtention
    '
    Me.chkExtention.AutoSize = True
    Me.chkExtention.Location = New System.Drawing.Point(10, 108)
    Me.chkExtention.Name = "chkExtention"
    Me.chkExtention.Size = New System.Drawing.Size(153, 22)
    Me.chkExtention.TabIndex = 8
    Me.chkExtention.Text = "拡張子を指定する(&X)："
    Me.chkExtention.UseVisualStyleBackColor = True
    '
    'chkReadOnly
    '
    Me.chkReadOnly.AutoSize = True
    Me.chkReadOnly.Location = New System.Drawing.Point(169, 80)
    Me.chkReadOnly.Name = "chkReadOnly"
    Me.chkReadOnly.Size = New System.Drawing.Size(154, 22)
    Me.chkReadOnly.TabIndex = 7
    Me.chkReadOnly.Text = "読み取り専用も含む(&D)"
    Me.chkReadOnly.UseVisualStyleBackColor = True
    '
    'chkSubFolder
    '
    Me.chkSubFolder.AutoSize = True
    Me.chkSubFolder.Location = New System.Drawing.Point(10, 80)
    Me.chkSubFolder.Name = "chkSubFolder"
    Me.chkSubFolder.Size = New System.Drawing.Size(153, 22)
    Me.chkSubFolder.TabIndex = 6
    Me.chkSubFolder.Text = "サブフォルダも含む(&B)"
    Me.chkSubFolder.UseVisualStyleBackColor = True
    '
    'rdoEuc
    '
    Me.rdoEuc.AutoSize = True
    Me.rdoEuc.Location = New System.Drawing.Point(191, 51)
    Me.rdoEuc.Name = "rdoEuc"
    Me.rdoEuc.Size = New System.Drawing.Size(50, 22)
    Me.rdoEuc.TabIndex = 5
    Me.rdoEuc.Text = "EUC"
    Me.rdoEuc.UseVisualStyleBackColor = True
    '
    'rdoUnicode
    '
    Me.rdoUnicode.AutoSize = True
    Me.rdoUnicode.Location = New System.Drawing.Point(110, 51)
    Me.rdoUnicode.Name = "rdoUnicode"
    Me.rdoUnicode.Size = New System.Drawing.Size(72, 22)
    Me.rdoUnicode.TabIndex = 4
    Me.rdoUnicode.Text = "Unicode"
    Me.rdoUnicode.UseVisualStyleBackColor = True
    '
    'rdoUtf8
    '
    Me.rdoUtf8.AutoSize = True
    Me.rdoUtf8.Location = New System.Drawing.Point(191, 23)
    Me.rdoUtf8.Name = "rdoUtf8"
    Me.rdoUtf8.Size = New System.Drawing.Size(120, 22)
    Me.rdoUtf8.TabIndex = 2
    Me.rdoUtf8.Text = "UTF8（BOM有）"
    Me.rdoUtf8.UseVisualStyleBackColor = True
    '
    'rdoSjis
    '
    Me.rdoSjis.AutoSize = True
    Me.rdoSjis.Checked = True
    Me.rdoSjis.Location = New System.Drawing.Point(110, 23)
    Me.rdoSjis.Name = "rdoSjis"
    Me.rdoSjis.Size = New System.Drawing.Size(75, 22)
    Me.rdoSjis.TabIndex = 1
    Me.rdoSjis.TabStop = True
    Me.rdoSjis.Text = "Shift JIS"
    Me.rdoSjis.UseVisualStyleBackColor = True
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(7, 25)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(98, 18)
    Me.Label2.TabIndex = 0
    Me.Label2.Text = "文字コード(&C)："
    '
    'SplitContainer1
    '
    Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.SplitContainer1.Location = New System.Drawing.Point(13, 249)
    Me.SplitContainer1.Name = "SplitContainer1"
    Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
    '
    'SplitContainer1.Panel1
    '
    Me.SplitContainer1.Panel1.Controls.Add(Me.btnClearS)
    Me.SplitContainer1.Panel1.Controls.Add(Me.txtSearch)
    Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
    '
    'SplitContainer1.Panel2
    '
    Me.SplitContainer1.Panel2.Controls.Add(Me.btnClearR)
    Me.SplitContainer1.Panel2.Controls.Add(Me.txtReplace)
    Me.SplitContainer1.Panel2.Controls.Add(Me.Label5)
    Me.SplitContainer1.Size = New System.Drawing.Size(442, 283)
    Me.SplitContainer1.SplitterDistance = 138
    Me.SplitContainer1.SplitterWidth = 2
    Me.SplitContainer1.TabIndex = 2
    '
    'btnClearS
    '
    Me.btnClearS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnClearS.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.btnClearS.Location = New System.Drawing.Point(362, 7)
    Me.btnClearS.Name = "btnClearS"
    Me.btnClearS.Size = New System.Drawing.Size(75, 23)
    Me.btnClearS.TabIndex = 3
    Me.btnClearS.Text = "クリア"
    Me.btnClearS.UseVisualStyleBackColor = True
    '
    'txtSearch
    '
    Me.txtSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtSearch.Location = New System.Drawing.Point(3, 33)
    Me.txtSearch.Multiline = True
    Me.txtSearch.Name = "txtSearch"
    Me.txtSearch.Size = New System.Drawing.Size(435, 100)
    Me.txtSearch.TabIndex = 2
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(6, 9)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(110, 18)
    Me.Label4.TabIndex = 1
    Me.Label4.Text = "検索テキスト(&S)："
    '
    'btnClearR
    '
    Me.btnClearR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnClearR.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.btnClearR.Location = New System.Drawing.Point(362, 7)
    Me.btnClearR.Name = "btnClearR"
    Me.btnClearR.Size = New System.Drawing.Size(75, 23)
    Me.btnClearR.TabIndex = 4
    Me.btnClearR.Text = "クリア"
    Me.btnClearR.UseVisualStyleBackColor = True
    '
    'txtReplace
    '
    Me.txtReplace.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtReplace.Location = New System.Drawing.Point(3, 36)
    Me.txtReplace.Multiline = True
    Me.txtReplace.Name = "txtReplace"
    Me.txtReplace.Size = New System.Drawing.Size(435, 110)
    Me.txtReplace.TabIndex = 3
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(6, 9)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(110, 18)
    Me.Label5.TabIndex = 2
    Me.Label5.Text = "置換テキスト(&R)："
    '
    'btnExec
    '
    Me.btnExec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnExec.Location = New System.Drawing.Point(211, 538)
    Me.btnExec.Name = "btnExec"
    Me.btnExec.Size = New System.Drawing.Size(119, 30)
    Me.btnExec.TabIndex = 3
    Me.btnExec.Text = "実行(&E)"
    Me.btnExec.UseVisualStyleBackColor = True
    '
    'btnQuit
    '
    Me.btnQuit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnQuit.Location = New System.Drawing.Point(336, 538)
    Me.btnQuit.Name = "btnQuit"
    Me.btnQuit.Size = New System.Drawing.Size(119, 30)
    Me.btnQuit.TabIndex = 4
    Me.btnQuit.Text = "終了(&Q)"
    Me.btnQuit.UseVisualStyleBackColor = True
    '
    'fbdFolder
    '
    Me.fbdFolder.Description = "置換の対象とするフォルダを選択してください"
    '
    'hppMain
    '
    Me.hppMain.HelpNamespace = ".\MultiRep.chm"
    '
    'rdoUtf8N
    '
    Me.rdoUtf8N.AutoSize = True
    Me.rdoUtf8N.Location = New System.Drawing.Point(311, 23)
    Me.rdoUtf8N.Name = "rdoUtf8N"
    Me.rdoUtf8N.Size = New System.Drawing.Size(120, 22)
    Me.rdoUtf8N.TabIndex = 3
    Me.rdoUtf8N.Text = "UTF8（BOM無）"
    Me.rdoUtf8N.UseVisualStyleBackColor = True
    '
    'frmMain
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.ClientSize = New System.Drawing.Size(467, 572)
    Me.Controls.Add(Me.btnQuit)
    Me.Controls.Add(Me.btnExec)
    Me.Controls.Add(Me.SplitContainer1)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.Panel1)
    Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.hppMain.SetHelpKeyword(Me, "window.html")
    Me.hppMain.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MinimumSize = New System.Drawing.Size(483, 480)
    Me.Name = "frmMain"
    Me.hppMain.SetShowHelp(Me, True)
    Me.Text = "MultiRep2"
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.SplitContainer1.Panel1.ResumeLayout(False)
    Me.SplitContainer1.Panel1.PerformLayout()
    Me.SplitContainer1.Panel2.ResumeLayout(False)
    Me.SplitContainer1.Panel2.PerformLayout()
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainer1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents txtFolder As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents btnBrowse As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents rdoEuc As System.Windows.Forms.RadioButton
  Friend WithEvents rdoUnicode As System.Windows.Forms.RadioButton
  Friend WithEvents rdoUtf8 As System.Windows.Forms.RadioButton
  Friend WithEvents rdoSjis As System.Windows.Forms.RadioButton
  Friend WithEvents chkSubFolder As System.Windows.Forms.CheckBox
  Friend WithEvents chkReadOnly As System.Windows.Forms.CheckBox
  Friend WithEvents chkExtention As System.Windows.Forms.CheckBox
  Friend WithEvents txtExtention As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents chkReport As System.Windows.Forms.CheckBox
  Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
  Friend WithEvents txtSearch As System.Windows.Forms.TextBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents btnClearS As System.Windows.Forms.Button
  Friend WithEvents btnClearR As System.Windows.Forms.Button
  Friend WithEvents txtReplace As System.Windows.Forms.TextBox
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents btnExec As System.Windows.Forms.Button
  Friend WithEvents btnQuit As System.Windows.Forms.Button
  Friend WithEvents lblHelp As System.Windows.Forms.Label
  Friend WithEvents fbdFolder As System.Windows.Forms.FolderBrowserDialog
  Friend WithEvents hppMain As System.Windows.Forms.HelpProvider
  Friend WithEvents rdoUtf8N As System.Windows.Forms.RadioButton

End Class
