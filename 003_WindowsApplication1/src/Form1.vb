' Drives the control lines of a USB serial adapter, found by its description, through the FTD2XX
' native library. Form load opens and closes the adapter once, only to report whether it answers.
' EIN opens it, raises RTS and DTR, and starts a 500 ms timer. Each tick toggles DTR, clears RTS,
' sets break and polls the modem status. AUS, or status bit value 32 on a tick, stops the timer
' and closes the handle, so lngHandle is live only while Timer1 runs.
Imports System.Runtime.InteropServices
Imports System.IO.FileStream
Imports System.IO.StreamWriter
Public Class Form1
    'very important : compile for x86 CPU only! AMD 64 and x64 will crash!
    'VERY IMPORTANT NOTE :compile for NT 
    Public lngModemStatus As Long
    Public Const FT_OPEN_BY_DESCRIPTION As Integer = 2
    Public FT_Description As String
    ''' <summary>
    ''' Filled by the open call and used by every later call until FT_Close.
    ''' </summary>
    Public lngHandle As Integer
    Public FT_OK As Long = 0
    Public STE As Byte
    ' this is only testing...it will not drive a JVX.....stupid myself :-)
    Public Declare Function FT_OpenByDescription _
    Lib "FTD2XX.DLL" _
    Alias "FT_OpenEx" ( _
    ByVal Description As String, _
    ByVal lngFlags As Integer, _
    ByRef lngHandle As Integer) _
      As Integer
    Public Declare Function FT_Close Lib "FTD2XX.DLL" Alias "FT_Close" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_SetBreakOn Lib "FTD2XX.DLL" Alias "FT_SetBreakOn" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_SetDtr Lib "FTD2XX.DLL" Alias "FT_SetDtr" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_ClrDtr Lib "FTD2XX.DLL" Alias "FT_ClrDtr" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_SetRts Lib "FTD2XX.DLL" Alias "FT_SetRts" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_ClrRts Lib "FTD2XX.DLL" Alias "FT_ClrRts" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_GetModemStatus Lib "FTD2XX.DLL" Alias "FT_GetModemStatus" (ByVal lngHandle As Integer, ByRef lngModemStatus As Integer) As Integer

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'no check no danger...so type in :-)
        FT_Description = "EVAL232 Board USB <-> Serial" & vbNullChar
        ' The description is passed with a trailing null character appended, and flag 2 selects
        ' matching by description.
        FT_OK = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, lngHandle)
        ' 26.8.2010 add port check
        If FT_OK = 0 Then
            MsgBox("USB korrekt!", , "IXDAREN Contest")
        Else
            MsgBox("USB nicht OK...", , "IXDAREN Contest")
        End If
        FT_OK = FT_Close(lngHandle)
        STA.BackColor = Color.Black
    End Sub

    Private Sub EIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EIN.Click
        FT_Description = Space(29)
        FT_Description = "EVAL232 Board USB <-> Serial" & vbNullChar
        ' InStr finds the null at position 29, so Left keeps the 28 visible characters and the
        ' open below receives the bare description.
        FT_Description = Strings.Left(FT_Description, InStr(1, FT_Description, vbNullChar) - 1)
        FT_OK = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, lngHandle)
        ' On failure the timer stays off, so a later AUS click returns early without closing
        ' anything.
        If FT_OK <> 0 Then
            MsgBox("USB nicht OK...", , "IXDAREN Contest")
            Exit Sub
        End If
        STA.BackColor = Color.Green
        FT_OK = FT_SetRts(lngHandle) ' set RTS line
        FT_OK = FT_SetDtr(lngHandle) ' set DTR line
        Timer1.Enabled = True
        Timer1.Interval = 500
    End Sub

    Private Sub AUS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AUS.Click
        STA.BackColor = Color.Black
        ' Only a running pace holds the adapter open; with none, it is closed already.
        If Not Timer1.Enabled Then Exit Sub
        Timer1.Enabled = False
        FT_OK = FT_ClrRts(lngHandle)
        FT_OK = FT_ClrDtr(lngHandle)
        FT_OK = FT_Close(lngHandle)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The indicator colour is the only record of the DTR phase. EIN leaves it green with DTR
        ' set, so the first tick turns it red and clears DTR.
        If STA.BackColor = Color.Green Then
            STA.BackColor = Color.Red
            FT_OK = FT_ClrDtr(lngHandle)
        Else
            STA.BackColor = Color.Green
            FT_OK = FT_SetDtr(lngHandle)
        End If
        FT_OK = FT_ClrRts(lngHandle) ' clear RTS line
        FT_OK = FT_SetBreakOn(lngHandle)
        FT_OK = FT_GetModemStatus(lngHandle, lngModemStatus)
        ' Isolates bit value 32 of the status. A status of 48 gives 32/32 = 1 and ends the cycle,
        ' while 16 gives 0.
        STE = (lngModemStatus And 32) / 32
        If STE = 1 Then
            Timer1.Enabled = False
            STA.BackColor = Color.Black
            FT_OK = FT_ClrDtr(lngHandle) ' clear DTR line
            FT_OK = FT_Close(lngHandle)
        End If
    End Sub
End Class
