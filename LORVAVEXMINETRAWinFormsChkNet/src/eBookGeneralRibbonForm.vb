''' <summary>
''' Base of the program's forms: a ribbon at the top, the client panel that each form fills, and a
''' status bar with the form's name, the user's name and the program's messages.
''' </summary>
Public Class eBookGeneralRibbonForm

    ' bStart is True until the form's first Load has run; bEnableEvents is False while a handler
    ' runs, so that the events it raises are ignored.
    Protected bStart As Boolean = True
    Protected bEnableEvents As Boolean = True

    ''' <summary>
    ''' Shows the text in the status bar.
    ''' </summary>
    Public Sub SetProgramMessage(ByVal Message As String)
        ProgramMessageBarStaticItem.Caption = Message
        RibbonStatusBar.Refresh()
    End Sub

End Class
