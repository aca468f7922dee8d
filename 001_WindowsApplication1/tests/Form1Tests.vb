''' <summary>
''' Drives Form1 through its buttons and checks SerialPort1 after each click. Line settings are read
''' back from the operating system by SerialLine. Each test gets its own form, shown in the
''' constructor and disposed afterwards, so port, break, DTR and RTS states start fresh.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly form As New Form1()

    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    <Fact>
    Public Sub PortOpensAt9600AndCloses()
        form.Port_on.PerformClick()
        Assert.True(form.SerialPort1.IsOpen)
        ' The speed is checked on the device itself, so a port that opens with the right property
        ' but the wrong line setting still fails.
        Assert.StartsWith("speed 9600 baud", SerialLine())
        form.Port_off.PerformClick()
        Assert.False(form.SerialPort1.IsOpen)
    End Sub

    <Fact>
    Public Sub BreakOnAndOffWithThePortOpen()
        form.Port_on.PerformClick()
        form.Break_on.PerformClick()
        Assert.True(form.SerialPort1.BreakState)
        form.Break_off.PerformClick()
        Assert.False(form.SerialPort1.BreakState)
    End Sub

    <Fact>
    Public Sub DtrSetWhileClosedHoldsWhenThePortOpens()
        ' DTR is set while the port is closed, so the test expects that setting to carry over once
        ' the port opens.
        form.DTR_on.PerformClick()
        form.Port_on.PerformClick()
        Assert.True(form.SerialPort1.DtrEnable)
        form.DTR_off.PerformClick()
        Assert.False(form.SerialPort1.DtrEnable)
    End Sub

    <Fact>
    Public Sub RtsOnAndOff()
        form.Port_on.PerformClick()
        form.RTS_on.PerformClick()
        Assert.True(form.SerialPort1.RtsEnable)
        form.RTS_off.PerformClick()
        Assert.False(form.SerialPort1.RtsEnable)
    End Sub
End Class
