''' <summary>
''' 起動時に表示するフォーム
''' </summary>
Public Class FormStartUp

    Public Sub New()

        InitializeComponent()
        ' Prefixes the designer caption with the application's product name.
        Me.Text = My.Application.Info.ProductName + " - " + MyBase.Text

    End Sub

    Private Sub FormStartUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Expects an owner when shown, and reuses its icon.
        Me.Icon = Me.Owner.Icon

        ' The label shows the product name from assembly information.
        Me.LabelProductName.Text = My.Application.Info.ProductName

    End Sub

End Class
