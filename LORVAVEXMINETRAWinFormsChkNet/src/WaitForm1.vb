''' <summary>
''' The wait form that the SplashScreenManager shows, with its caption and description.
''' </summary>
Public Class WaitForm1

    Public Overrides Sub SetCaption(ByVal Caption As String)
        MyBase.SetCaption(Caption)
        Me.CaptionLabel.Text = Caption
    End Sub

    Public Overrides Sub SetDescription(ByVal Description As String)
        MyBase.SetDescription(Description)
        Me.DescriptionLabel.Text = Description
    End Sub

End Class
