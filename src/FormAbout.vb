''' <summary>
''' バージョン情報表示用のフォーム
''' </summary>
Public Class FormAbout

    Public Sub New()

        InitializeComponent()
        ' Appends the caption that InitializeComponent set from the designer, so this must come
        ' after that call.
        Me.Text = My.Application.Info.ProductName + " - " + MyBase.Text

    End Sub

    Private Sub FormAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' An owner form must be set before Load runs, because Owner is Nothing otherwise.
        Me.Icon = Me.Owner.Icon

        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
        Me.LabelCopyright.Text = My.Application.Info.Copyright

    End Sub

End Class
