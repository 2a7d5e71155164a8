''' <summary>
''' コールサイン設定用のフォーム
''' </summary>
Public Class FormSetCallsign

    Public Sub New()

        InitializeComponent()
        Me.Text = My.Application.Info.ProductName + " - " + MyBase.Text

    End Sub

    Dim myCallsignValue As String

    Public Property MyCallsign() As String
        Get
            Return myCallsignValue
        End Get
        Set(ByVal value As String)
            myCallsignValue = value
        End Set
    End Property

    ''' <summary>
    ''' Shows the current callsign for editing. OK stores it and updates the owner's title;
    ''' cancel changes nothing.
    ''' </summary>
    Public Sub InputCallsign()

        Me.TextBoxCallsign.Text = MyCallsign
        If Me.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            MyCallsign = Me.TextBoxCallsign.Text
            CreateTitle()
        End If

    End Sub

    ''' <summary>
    ''' Sets the owner's title by the same rule WriteResultHeader uses for the report.
    ''' </summary>
    Public Sub CreateTitle()

        If MyCallsign = Nothing Then
            Me.Owner.Text = My.Application.Info.ProductName
        Else
            Me.Owner.Text = My.Application.Info.ProductName + " - " + MyCallsign
        End If

    End Sub

    Private Sub FormSetCallsign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Requires showing with an owner; its icon is reused.
        Me.Icon = Me.Owner.Icon

    End Sub

End Class
