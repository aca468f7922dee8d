''' <summary>
''' Tests where DXE and its browser window open at start, and what the SET! button writes to the
''' radio for the entered frequency, split, mode and clipboard. SentBySet returns only what arrives
''' in the SERIAL_RECEIVED file during one click, so tests compare exact command strings. Bad input
''' must add nothing and raise an error box, which MessageBoxAnswer catches.
''' </summary>
Public Class DXETests
    Implements IDisposable

    Private ReadOnly form As New DXE()

    Public Sub New()
        ' Fixes the decimal point, so "14025.5" parses the same whatever the machine culture.
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposes every open window, including the browser window DXE opened.
        For Each window In Application.OpenForms.Cast(Of Form)().ToList()
            window.Dispose()
        Next
    End Sub

    ''' <summary>Clicks SET! and gives what the radio received.</summary>
    Private Function SentBySet() As String
        Dim received = Environment.GetEnvironmentVariable("SERIAL_RECEIVED")
        ' The length before the click marks where this click's output starts, and the 500 ms wait
        ' lets it reach the file.
        Dim start = New IO.FileInfo(received).Length
        form.EINST.PerformClick()
        Threading.Thread.Sleep(500)
        Return IO.File.ReadAllText(received).Substring(start)
    End Function

    <Fact>
    Public Sub StartsBesideTheBrowserAtTheSpotPage()
        Dim browser = Application.OpenForms.OfType(Of SHDocVw.InternetExplorerMedium)().Single()
        Assert.Equal(New Point(830, 3), form.Location)
        Assert.Equal(New Rectangle(3, 3, 825, 720), browser.Bounds)
        Assert.Equal("http://www.dxsummit.fi/CustomFilter.aspx?customCount=50&customRange=7", browser.Text)
    End Sub

    <Fact>
    Public Sub SetSendsTheModeAndBothVfosAt4800Baud8N1()
        form.I_FREQ.Text = "14025.5"
        form.I_SPLIT.Text = ""
        ' 14025.5 becomes FA14025500, which is the entry times 1000 in eight digits. An empty
        ' split gives FB the same value.
        Assert.Equal("MD03;MD13;FR0;FT2;FA14025500;FB14025500;", SentBySet())
        Assert.Matches("(?s)^speed 4800 baud;.* cs8 .* -cstopb ", SerialLine())
    End Sub

    <Theory>
    <InlineData("B_USB", "FR2;FT3;MD02;MD12;FA14200000;FB14205000;")>
    <InlineData("B_AM", "FR2;FT0;MD05;MD15;FA14200000;FB14200000;")>
    Public Sub SetWithASplitSendsTheSplitCommands(ByVal mode As String, ByVal commands As String)
        CType(form.Controls(mode), RadioButton).Checked = True
        form.I_FREQ.Text = "14200"
        ' A split of 5 moves FB to 14205000 in USB, while the AM row expects FB to equal FA.
        form.I_SPLIT.Text = "5"
        Assert.Equal(commands, SentBySet())
    End Sub

    <Fact>
    Public Sub SetTakesTheFrequencyFromTheClipboard()
        Clipboard.SetText("7010")
        form.B_CLI.Checked = True
        Assert.Equal("MD03;MD13;FR0;FT2;FA07010000;FB07010000;", SentBySet())
    End Sub

    <Theory>
    <InlineData("14200", "12")>
    <InlineData("14200x", "0")>
    Public Sub WrongInputShowsFehleingabeAndSendsNothing(ByVal frequency As String, ByVal split As String)
        form.I_FREQ.Text = frequency
        form.I_SPLIT.Text = split
        ' The box is created before the click, so its polling timer is already running when the
        ' error box appears.
        Dim box As New MessageBoxAnswer()
        Assert.Equal("", SentBySet())
        Assert.Equal("Fehleingabe!", box.Text)
    End Sub
End Class
