Namespace My

  'アプリケーションの設定：frmMain をメイン フォームとし、終了時に My.Settings を保存します。
  Partial Friend Class MyApplication

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Sub New()
      MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
      Me.IsSingleInstance = False
      Me.EnableVisualStyles = True
      Me.SaveMySettingsOnExit = True
      Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
    End Sub

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Sub OnCreateMainForm()
      Me.MainForm = Global.MultiRep.frmMain
    End Sub

    Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
      ' 設定保存
      If Me.SaveMySettingsOnExit Then My.Settings.Save()
    End Sub
  End Class

End Namespace
