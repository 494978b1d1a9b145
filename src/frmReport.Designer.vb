<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReport
  Inherits System.Windows.Forms.Form

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.lstReport = New System.Windows.Forms.ListBox()
    Me.btnClose = New System.Windows.Forms.Button()
    Me.SuspendLayout()
    '
    'lstReport
    '
    Me.lstReport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lstReport.HorizontalScrollbar = True
    Me.lstReport.IntegralHeight = False
    Me.lstReport.Location = New System.Drawing.Point(12, 12)
    Me.lstReport.Name = "lstReport"
    Me.lstReport.Size = New System.Drawing.Size(443, 310)
    Me.lstReport.TabIndex = 0
    '
    'btnClose
    '
    Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnClose.Location = New System.Drawing.Point(336, 328)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(119, 30)
    Me.btnClose.TabIndex = 1
    Me.btnClose.Text = "閉じる(&C)"
    Me.btnClose.UseVisualStyleBackColor = True
    '
    'frmReport
    '
    Me.AcceptButton = Me.btnClose
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.CancelButton = Me.btnClose
    Me.ClientSize = New System.Drawing.Size(467, 370)
    Me.Controls.Add(Me.btnClose)
    Me.Controls.Add(Me.lstReport)
    Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmReport"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "結果レポート"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents lstReport As System.Windows.Forms.ListBox
  Friend WithEvents btnClose As System.Windows.Forms.Button

End Class
