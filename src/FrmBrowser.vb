''' <summary>
''' Dialog that shows the definitions page that Define builds.
''' </summary>
Partial Public Class FrmBrowser

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
