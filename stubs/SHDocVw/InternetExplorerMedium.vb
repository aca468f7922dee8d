' Stand-in for the browser that 002 reaches through COM as SHDocVw.InternetExplorerMedium:
' a plain window placed where it is told, whose Navigate shows the address it was sent to as
' its window text. It loads no page.
Public Class InternetExplorerMedium
    Inherits Form

    Public Sub New()
        StartPosition = FormStartPosition.Manual
    End Sub

    Public Sub Navigate(ByVal URL As String)
        Text = URL
    End Sub
End Class
