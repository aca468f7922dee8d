' Shared by the three programs' tests.
Module Helpers
    ''' <summary>The settings of the serial line, as stty reads them from the port.</summary>
    Function SerialLine() As String
        Dim stty As New ProcessStartInfo("stty", "-F /dev/ttyS0 -a") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using run = Process.Start(stty)
            Return run.StandardOutput.ReadToEnd()
        End Using
    End Function
End Module

''' <summary>Answers the next message box that the form shows, keeping its text and title.</summary>
Class MessageBoxAnswer
    Private WithEvents Poll As New Timer With {.Interval = 50, .Enabled = True}
    Public Text, Title As String

    Private Sub Poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Poll.Tick
        For Each box As Form In Application.OpenForms
            If box.GetType().Name = "MessageBoxForm" Then
                Text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)
                Title = box.Text
                Poll.Dispose()
                box.Close()
                Return
            End If
        Next
    End Sub
End Class
