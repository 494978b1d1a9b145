Namespace My

  'ユーザー設定：前回のウィンドウ位置・サイズ、対象フォルダとオプション。既定値はデザイナの初期状態です。
  Partial Friend NotInheritable Class MySettings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

    Public Shared ReadOnly Property [Default]() As MySettings
      Get
        Return defaultInstance
      End Get
    End Property

    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0, 0")> _
    Public Property Location() As Global.System.Drawing.Point
      Get
        Return CType(Me("Location"), Global.System.Drawing.Point)
      End Get
      Set(ByVal value As Global.System.Drawing.Point)
        Me("Location") = value
      End Set
    End Property

    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("483, 611")> _
    Public Property Size() As Global.System.Drawing.Size
      Get
        Return CType(Me("Size"), Global.System.Drawing.Size)
      End Get
      Set(ByVal value As Global.System.Drawing.Size)
        Me("Size") = value
      End Set
    End Property

    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")> _
    Public Property TargetPath() As String
      Get
        Return CType(Me("TargetPath"), String)
      End Get
      Set(ByVal value As String)
        Me("TargetPath") = value
      End Set
    End Property

    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")> _
    Public Property Encode() As Integer
      Get
        Return CType(Me("Encode"), Integer)
      End Get
      Set(ByVal value As Integer)
        Me("Encode") = value
      End Set
    End Property

    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")> _
    Public Property SubFolder() As Boolean
      Get
        Return CType(Me("SubFolder"), Boolean)
      End Get
      Set(ByVal value As Boolean)
        Me("SubFolder") = value
      End Set
    End Property

    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")> _
    Public Property RdOnly() As Boolean
      Get
        Return CType(Me("RdOnly"), Boolean)
      End Get
      Set(ByVal value As Boolean)
        Me("RdOnly") = value
      End Set
    End Property

    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")> _
    Public Property SelExt() As Boolean
      Get
        Return CType(Me("SelExt"), Boolean)
      End Get
      Set(ByVal value As Boolean)
        Me("SelExt") = value
      End Set
    End Property

    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")> _
    Public Property ExtList() As String
      Get
        Return CType(Me("ExtList"), String)
      End Get
      Set(ByVal value As String)
        Me("ExtList") = value
      End Set
    End Property

    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")> _
    Public Property ShowReport() As Boolean
      Get
        Return CType(Me("ShowReport"), Boolean)
      End Get
      Set(ByVal value As Boolean)
        Me("ShowReport") = value
      End Set
    End Property
  End Class

  <Global.Microsoft.VisualBasic.HideModuleName()> _
  Friend Module MySettingsProperty
    Friend ReadOnly Property Settings() As Global.MultiRep.My.MySettings
      Get
        Return Global.MultiRep.My.MySettings.Default
      End Get
    End Property
  End Module

End Namespace
