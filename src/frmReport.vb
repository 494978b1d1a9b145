''' <summary>
''' Report window whose Message setter copies the given lines into lstReport in order, replacing
''' whatever the previous run left there.
''' </summary>
Public Class frmReport

  ''' <summary>
  ''' 結果レポートの行。既定のインスタンスは使い回されるので、設定するたびに一覧を入れ替えます。
  ''' </summary>
  Public WriteOnly Property Message() As List(Of String)
    Set(ByVal value As List(Of String))
      lstReport.Items.Clear()
      lstReport.Items.AddRange(value.ToArray())
    End Set
  End Property

End Class
