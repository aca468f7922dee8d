Imports System.IO.Ports
Imports System.Object

Public Class DXE
    Dim F_RX As Single
    Dim F_TX As Single
    Dim F_SP As Single
    ''' <summary>
    ''' Declared without a type, so the browser's properties are bound at run time.
    ''' </summary>
    Dim IE = New SHDocVw.InternetExplorerMedium

    Private Sub DXE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .B_CLI.Checked = False
            .B_CW.Checked = True
            .I_FREQ.Text = 0
            .I_SPLIT.Text = 0
            ' The form sits right of the browser window, which spans 3 to 828 pixels.
            .Left = 830
            .Top = 3
            .Visible = True
        End With
        IE.Top = 3
        IE.Left = 3
        IE.Width = 825
        IE.Height = 720
        IE.Navigate(URL:="http://www.dxsummit.fi/CustomFilter.aspx?customCount=50&customRange=7")
        IE.Visible = True
    End Sub

    Private Sub EINST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EINST.Click
        Try
            If I_FREQ.Text = "" Then I_FREQ.Text = "0"
            If I_SPLIT.Text = "" Then I_SPLIT.Text = "0"
            ' Non-numeric clipboard or box text throws on conversion to Single and ends in the
            ' same error message as a failed range check.
            If B_CLI.Checked = True Then
                F_RX = My.Computer.Clipboard.GetText
            Else
                F_RX = I_FREQ.Text
            End If
            F_SP = I_SPLIT.Text
            F_TX = F_RX + F_SP
            ' Both frequencies must lie between 100 and 30000 kHz and the split within ±9.9 kHz.
            ' 30000 kHz is 30000000 Hz, which fits the eight-digit field.
            If F_SP > 9.9 Or F_SP < -9.9 Or F_TX > 30000 Or F_TX < 100 Or F_RX > 30000 Or F_RX < 100 Then
                MsgBox("Fehleingabe!")
                Exit Sub
            End If
            With SerialPort1
                .BaudRate = 4800
                .DataBits = 8
                .StopBits = StopBits.One
                ' Open throws if the port is missing or busy, and nothing is sent then.
                .Open()
                ' With a zero offset the same mode goes to both VFOs, and both get the receive
                ' frequency.
                If F_TX = F_RX Then
                    If B_CW.Checked = True Then
                        .Write("MD03;")
                        .Write("MD13;")
                    End If
                    If B_LSB.Checked = True Then
                        .Write("MD01;")
                        .Write("MD11;")
                    End If
                    If B_USB.Checked = True Then
                        .Write("MD02;")
                        .Write("MD12;")
                    End If
                    If B_AM.Checked = True Then
                        .Write("MD05;")
                        .Write("MD15;")
                    End If
                    .Write("FR0;")           ' RX/TX-VFO-Frequenz-Zuordnung (kein "Fenster")
                    .Write("FT2;")           ' TX-Frequenz auf VFO B
                    ' Frequencies are held in kHz. Times 1000 gives Hz in eight digits, so 14025.5
                    ' kHz becomes FA14025500;.
                    .Write("FA" & Format(F_RX * 1000, "00000000") & ";") ' VFO A RX-Freq anpassen
                    .Write("FB" & Format(F_RX * 1000, "00000000") & ";") ' VFO B RX-Freq anpassen
                Else
                    If B_CW.Checked = True Then
                        .Write("FR2;")           ' RX/TX-VFO-Frequenz-Zuordnung (VFO B)
                        .Write("FT3;")           ' TX-Frequenz auf VFO B/A
                        .Write("MD03;")          ' CW
                        .Write("MD17;")          ' DIGI U
                        .Write("FA" & Format(F_RX * 1000, "00000000") & ";") ' VFO A RX-Freq anpassen
                        .Write("FB" & Format(F_TX * 1000, "00000000") & ";") ' VFO B TX-Freq anpassen
                    Else
                        If B_LSB.Checked = True Then
                            .Write("FR2;")           ' RX/TX-VFO-Frequenz-Zuordnung (VFO B)
                            .Write("FT3;")           ' TX-Frequenz auf VFO B/A
                            .Write("MD01;")          ' LSB
                            .Write("MD11;")          ' DIGI L
                            .Write("FA" & Format(F_RX * 1000, "00000000") & ";") ' VFO A RX-Freq anpassen
                            .Write("FB" & Format(F_TX * 1000, "00000000") & ";") ' VFO B TX-Freq anpassen
                        Else
                            If B_USB.Checked = True Then
                                .Write("FR2;")           ' RX/TX-VFO-Frequenz-Zuordnung (VFO B)
                                .Write("FT3;")           ' TX-Frequenz auf VFO B/A
                                .Write("MD02;")          ' USB 
                                .Write("MD12;")
                                .Write("FA" & Format(F_RX * 1000, "00000000") & ";") ' VFO A RX-Freq anpassen
                                .Write("FB" & Format(F_TX * 1000, "00000000") & ";") ' VFO B TX-Freq anpassen
                            Else
                                ' In AM the offset is dropped: TX stays on VFO A and both VFOs get
                                ' the receive frequency.
                                If B_AM.Checked = True Then
                                    .Write("FR2;")
                                    .Write("FT0;")           ' TX-Frequenz auf VFO A
                                    .Write("MD05;")          ' AM
                                    .Write("MD15;")
                                    .Write("FA" & Format(F_RX * 1000, "00000000") & ";") ' VFO A RX-Freq anpassen
                                    .Write("FB" & Format(F_RX * 1000, "00000000") & ";") ' VFO B RX-Freq anpassen
                                End If
                            End If
                        End If
                    End If
                End If
                ' The port is held only for this one setting and is reopened on each click.
                .Close()

            End With
        Catch ex As Exception
            SerialPort1.Close()
            MsgBox("Fehleingabe!")
        End Try
    End Sub
End Class
