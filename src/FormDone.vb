''' <summary>
''' 集計完了時に表示するフォーム
''' </summary>
Public Class FormDone

    Public Sub New()

        InitializeComponent()
        Me.Text = My.Application.Info.ProductName + " - " + MyBase.Text

    End Sub

    ''' <summary>
    ''' Holds the path of the result file, which the caller assigns before the user presses the
    ''' show-result button.
    ''' </summary>
    Dim resultFileNameValue As String

    Public Property ResultFileName() As String
        Get
            Return resultFileNameValue
        End Get
        Set(ByVal value As String)
            resultFileNameValue = value
        End Set
    End Property

    Private Sub ButtonShowResult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowResult.Click

        ' Opens the file with its associated application and then closes this form.
        Process.Start(ResultFileName)
        Me.Close()

    End Sub

    Private Sub FormDone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' As in FormAbout, the form must be shown with an owner.
        Me.Icon = Me.Owner.Icon

    End Sub


End Class
