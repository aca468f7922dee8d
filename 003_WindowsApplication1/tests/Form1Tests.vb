''' <summary>
''' Tests Form1 against a USB serial adapter. At start the form reports whether the adapter is
''' attached, EIN starts Timer1 to pace DTR, and DSR or AUS stops the pace. FTD2XX_DEVICE chooses
''' the attached adapter for each test, and FTD2XX_MODEM_STATUS names a temp file whose contents the
''' tests set as the modem status. Start must run before any button is clicked, because it creates
''' the form.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Const Adapter = "EVAL232 Board USB <-> Serial"
    ''' <summary>
    ''' A new temp file is made for each test instance and deleted in Dispose.
    ''' </summary>
    Private ReadOnly modemStatus As String = IO.Path.GetTempFileName()
    Private form As Form1

    Public Sub New()
        Environment.SetEnvironmentVariable("FTD2XX_MODEM_STATUS", modemStatus)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        IO.File.Delete(modemStatus)
    End Sub

    ''' <summary>Starts the program with the adapter of that description attached (none for
    ''' Nothing), and answers the message box at start.</summary>
    Private Function Start(ByVal attached As String) As MessageBoxAnswer
        Environment.SetEnvironmentVariable("FTD2XX_DEVICE", attached)
        ' The box is created before the form, so the message shown during start is caught.
        Dim box As New MessageBoxAnswer()
        form = New Form1()
        form.Show()
        Return box
    End Function

    ''' <summary>Lets the pace run until the condition holds, for 3 s at most.</summary>
    Private Sub RunUntil(ByVal condition As Func(Of Boolean))
        Dim watch = Stopwatch.StartNew()
        ' DoEvents lets Timer1 tick on this thread, and the 3 s cap turns a stuck pace into a
        ' failed assert instead of a hang.
        While Not condition() AndAlso watch.ElapsedMilliseconds < 3000
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    <Fact>
    Public Sub StartFindsTheAdapterAndClosesItAgain()
        Dim box = Start(Adapter)
        Assert.Equal("USB korrekt!", box.Text)
        Assert.Equal("IXDAREN Contest", box.Title)
        ' Closing the handle again gives 1 rather than the 0 that FT_OK holds on success, which
        ' shows the form already closed it.
        Assert.Equal(1, Form1.FT_Close(form.lngHandle))
    End Sub

    <Fact>
    Public Sub WithoutTheAdapterStartAndTaktEinSaySo()
        Assert.Equal("USB nicht OK...", Start(Nothing).Text)
        Dim box As New MessageBoxAnswer()
        form.EIN.PerformClick()
        Assert.Equal("USB nicht OK...", box.Text)
        Assert.Equal(Color.Black, form.STA.BackColor)
        Assert.False(form.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub TaktEinTogglesDtrEvery500Ms()
        Start(Adapter)
        form.EIN.PerformClick()
        Assert.Equal(Color.Green, form.STA.BackColor)
        Assert.Equal(500, form.Timer1.Interval)
        ' One red phase and one green phase take about 1 s at 500 ms, well inside the 3 s limit.
        RunUntil(Function() form.STA.BackColor = Color.Red)
        Assert.Equal(Color.Red, form.STA.BackColor)
        RunUntil(Function() form.STA.BackColor = Color.Green)
        Assert.Equal(Color.Green, form.STA.BackColor)
        Assert.Equal(0L, form.FT_OK)
    End Sub

    <Fact>
    Public Sub DsrStopsThePaceAndClosesTheAdapter()
        Start(Adapter)
        form.EIN.PerformClick()
        ' Writing this status is expected to stop the pace within the wait.
        IO.File.WriteAllText(modemStatus, "32")
        RunUntil(Function() Not form.Timer1.Enabled)
        Assert.Equal(Color.Black, form.STA.BackColor)
        ' AUS after the pace has already stopped must still leave FT_OK at 0.
        form.AUS.PerformClick()
        Assert.Equal(0L, form.FT_OK)
        Assert.Equal(1, Form1.FT_Close(form.lngHandle))
    End Sub

    <Fact>
    Public Sub TaktAusStopsThePaceAndClosesTheAdapter()
        Start(Adapter)
        form.EIN.PerformClick()
        form.AUS.PerformClick()
        Assert.False(form.Timer1.Enabled)
        Assert.Equal(Color.Black, form.STA.BackColor)
        Assert.Equal(1, Form1.FT_Close(form.lngHandle))
    End Sub
End Class
