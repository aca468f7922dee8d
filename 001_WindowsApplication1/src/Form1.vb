' Buttons on this form open and close the serial port SerialPort1 and switch its break, DTR and
' RTS lines. Each handler sets one port property directly, and the port object is the only state
' they share.
Imports System.IO.Ports
Public Class Form1


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Port_on_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port_on.Click
        ' Open throws InvalidOperationException if the port is already open, and this handler does
        ' not catch it.
        SerialPort1.Open()
    End Sub

    Private Sub Port_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port_off.Click
        SerialPort1.Close()
    End Sub

    Private Sub Break_on_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Break_on.Click
'   Break auf high setzen
        SerialPort1.BreakState = True
    End Sub

    Private Sub Break_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Break_off.Click
'   Break auf low setzen
        SerialPort1.BreakState = False
    End Sub

    Private Sub DTR_on_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTR_on.Click
''    DTR auf low setzen
        SerialPort1.DtrEnable = True
    End Sub

    Private Sub DTR_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTR_off.Click
'   DTR auf high setzen
        SerialPort1.DtrEnable = False
    End Sub

    Private Sub RTS_on_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTS_on.Click
        SerialPort1.RtsEnable = True
    End Sub

    Private Sub RTS_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTS_off.Click
        SerialPort1.RtsEnable = False
    End Sub
End Class
