<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.RTS_off = New System.Windows.Forms.Button
        Me.RTS_on = New System.Windows.Forms.Button
        Me.Port_off = New System.Windows.Forms.Button
        Me.Break_off = New System.Windows.Forms.Button
        Me.Break_on = New System.Windows.Forms.Button
        Me.Port_on = New System.Windows.Forms.Button
        Me.DTR_off = New System.Windows.Forms.Button
        Me.DTR_on = New System.Windows.Forms.Button
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SuspendLayout()
        '
        'RTS_off
        '
        Me.RTS_off.BackColor = System.Drawing.Color.Tomato
        Me.RTS_off.Location = New System.Drawing.Point(133, 119)
        Me.RTS_off.Name = "RTS_off"
        Me.RTS_off.Size = New System.Drawing.Size(75, 23)
        Me.RTS_off.TabIndex = 26
        Me.RTS_off.Text = "RTS off"
        Me.RTS_off.UseVisualStyleBackColor = False
        '
        'RTS_on
        '
        Me.RTS_on.BackColor = System.Drawing.Color.Tomato
        Me.RTS_on.Location = New System.Drawing.Point(23, 119)
        Me.RTS_on.Name = "RTS_on"
        Me.RTS_on.Size = New System.Drawing.Size(75, 23)
        Me.RTS_on.TabIndex = 25
        Me.RTS_on.Text = "RTS on"
        Me.RTS_on.UseVisualStyleBackColor = False
        '
        'Port_off
        '
        Me.Port_off.Location = New System.Drawing.Point(133, 22)
        Me.Port_off.Name = "Port_off"
        Me.Port_off.Size = New System.Drawing.Size(75, 23)
        Me.Port_off.TabIndex = 24
        Me.Port_off.Text = "Port schl."
        Me.Port_off.UseVisualStyleBackColor = True
        '
        'Break_off
        '
        Me.Break_off.BackColor = System.Drawing.Color.Tomato
        Me.Break_off.Location = New System.Drawing.Point(133, 61)
        Me.Break_off.Name = "Break_off"
        Me.Break_off.Size = New System.Drawing.Size(75, 23)
        Me.Break_off.TabIndex = 23
        Me.Break_off.Text = "Break Off"
        Me.Break_off.UseVisualStyleBackColor = False
        '
        'Break_on
        '
        Me.Break_on.BackColor = System.Drawing.Color.Tomato
        Me.Break_on.Location = New System.Drawing.Point(23, 61)
        Me.Break_on.Name = "Break_on"
        Me.Break_on.Size = New System.Drawing.Size(75, 23)
        Me.Break_on.TabIndex = 22
        Me.Break_on.Text = "Break On"
        Me.Break_on.UseVisualStyleBackColor = False
        '
        'Port_on
        '
        Me.Port_on.Location = New System.Drawing.Point(23, 22)
        Me.Port_on.Name = "Port_on"
        Me.Port_on.Size = New System.Drawing.Size(75, 23)
        Me.Port_on.TabIndex = 21
        Me.Port_on.Text = "Port öffnen"
        Me.Port_on.UseVisualStyleBackColor = True
        '
        'DTR_off
        '
        Me.DTR_off.BackColor = System.Drawing.Color.Tomato
        Me.DTR_off.Location = New System.Drawing.Point(133, 90)
        Me.DTR_off.Name = "DTR_off"
        Me.DTR_off.Size = New System.Drawing.Size(75, 23)
        Me.DTR_off.TabIndex = 20
        Me.DTR_off.Text = "DTR off"
        Me.DTR_off.UseVisualStyleBackColor = False
        '
        'DTR_on
        '
        Me.DTR_on.BackColor = System.Drawing.Color.Tomato
        Me.DTR_on.Location = New System.Drawing.Point(23, 90)
        Me.DTR_on.Name = "DTR_on"
        Me.DTR_on.Size = New System.Drawing.Size(75, 23)
        Me.DTR_on.TabIndex = 19
        Me.DTR_on.Text = "DTR on"
        Me.DTR_on.UseVisualStyleBackColor = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(239, 161)
        Me.Controls.Add(Me.RTS_off)
        Me.Controls.Add(Me.RTS_on)
        Me.Controls.Add(Me.Port_off)
        Me.Controls.Add(Me.Break_off)
        Me.Controls.Add(Me.Break_on)
        Me.Controls.Add(Me.Port_on)
        Me.Controls.Add(Me.DTR_off)
        Me.Controls.Add(Me.DTR_on)
        Me.Name = "Form1"
        Me.Text = "Beispiel 1: Einzelleitg."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RTS_off As System.Windows.Forms.Button
    Friend WithEvents RTS_on As System.Windows.Forms.Button
    Friend WithEvents Port_off As System.Windows.Forms.Button
    Friend WithEvents Break_off As System.Windows.Forms.Button
    Friend WithEvents Break_on As System.Windows.Forms.Button
    Friend WithEvents Port_on As System.Windows.Forms.Button
    Friend WithEvents DTR_off As System.Windows.Forms.Button
    Friend WithEvents DTR_on As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort

End Class
