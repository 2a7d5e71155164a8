''' <summary>
''' 設定の初期化前に表示する警告のフォーム
''' </summary>
Public Class FormSettingResetWarning

    Public Sub New()

        InitializeComponent()
        ' Prefixes the designer-set caption with the application's product name.
        Me.Text = My.Application.Info.ProductName + " - " + MyBase.Text

    End Sub

    Private Sub FormSettingResetWarning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Needs an owner before showing, and copies the owner's icon.
        Me.Icon = Me.Owner.Icon

    End Sub

End Class
