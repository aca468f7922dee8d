<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DXE
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.B_CLI = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.I_SPLIT = New System.Windows.Forms.TextBox
        Me.B_AM = New System.Windows.Forms.RadioButton
        Me.I_FREQ = New System.Windows.Forms.TextBox
        Me.B_LSB = New System.Windows.Forms.RadioButton
        Me.B_USB = New System.Windows.Forms.RadioButton
        Me.B_CW = New System.Windows.Forms.RadioButton
        Me.EINST = New System.Windows.Forms.Button
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SuspendLayout()
        '
        'B_CLI
        '
        Me.B_CLI.AutoSize = True
        Me.B_CLI.Location = New System.Drawing.Point(29, 86)
        Me.B_CLI.Name = "B_CLI"
        Me.B_CLI.Size = New System.Drawing.Size(128, 17)
        Me.B_CLI.TabIndex = 20
        Me.B_CLI.Text = "Ab Zwischenspeicher"
        Me.B_CLI.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(25, 163)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 24)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "S"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 24)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "F"
        '
        'I_SPLIT
        '
        Me.I_SPLIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.I_SPLIT.Location = New System.Drawing.Point(49, 163)
        Me.I_SPLIT.Name = "I_SPLIT"
        Me.I_SPLIT.Size = New System.Drawing.Size(71, 22)
        Me.I_SPLIT.TabIndex = 17
        Me.I_SPLIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'B_AM
        '
        Me.B_AM.AutoSize = True
        Me.B_AM.Location = New System.Drawing.Point(143, 21)
        Me.B_AM.Name = "B_AM"
        Me.B_AM.Size = New System.Drawing.Size(41, 17)
        Me.B_AM.TabIndex = 16
        Me.B_AM.TabStop = True
        Me.B_AM.Text = "AM"
        Me.B_AM.UseVisualStyleBackColor = True
        '
        'I_FREQ
        '
        Me.I_FREQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.I_FREQ.Location = New System.Drawing.Point(49, 122)
        Me.I_FREQ.Name = "I_FREQ"
        Me.I_FREQ.Size = New System.Drawing.Size(71, 22)
        Me.I_FREQ.TabIndex = 15
        Me.I_FREQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'B_LSB
        '
        Me.B_LSB.AutoSize = True
        Me.B_LSB.Location = New System.Drawing.Point(143, 53)
        Me.B_LSB.Name = "B_LSB"
        Me.B_LSB.Size = New System.Drawing.Size(45, 17)
        Me.B_LSB.TabIndex = 14
        Me.B_LSB.TabStop = True
        Me.B_LSB.Text = "LSB"
        Me.B_LSB.UseVisualStyleBackColor = True
        '
        'B_USB
        '
        Me.B_USB.AutoSize = True
        Me.B_USB.Location = New System.Drawing.Point(29, 53)
        Me.B_USB.Name = "B_USB"
        Me.B_USB.Size = New System.Drawing.Size(47, 17)
        Me.B_USB.TabIndex = 13
        Me.B_USB.TabStop = True
        Me.B_USB.Text = "USB"
        Me.B_USB.UseVisualStyleBackColor = True
        '
        'B_CW
        '
        Me.B_CW.AutoSize = True
        Me.B_CW.Location = New System.Drawing.Point(29, 21)
        Me.B_CW.Name = "B_CW"
        Me.B_CW.Size = New System.Drawing.Size(43, 17)
        Me.B_CW.TabIndex = 12
        Me.B_CW.TabStop = True
        Me.B_CW.Text = "CW"
        Me.B_CW.UseVisualStyleBackColor = True
        '
        'EINST
        '
        Me.EINST.Location = New System.Drawing.Point(127, 122)
        Me.EINST.Name = "EINST"
        Me.EINST.Size = New System.Drawing.Size(57, 63)
        Me.EINST.TabIndex = 11
        Me.EINST.Text = "SET!"
        Me.EINST.UseVisualStyleBackColor = True
        '
        'DXE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(214, 208)
        Me.Controls.Add(Me.B_CLI)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.I_SPLIT)
        Me.Controls.Add(Me.B_AM)
        Me.Controls.Add(Me.I_FREQ)
        Me.Controls.Add(Me.B_LSB)
        Me.Controls.Add(Me.B_USB)
        Me.Controls.Add(Me.B_CW)
        Me.Controls.Add(Me.EINST)
        Me.Name = "DXE"
        Me.Text = "Beispiel 3: DXen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents B_CLI As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents I_SPLIT As System.Windows.Forms.TextBox
    Friend WithEvents B_AM As System.Windows.Forms.RadioButton
    Friend WithEvents I_FREQ As System.Windows.Forms.TextBox
    Friend WithEvents B_LSB As System.Windows.Forms.RadioButton
    Friend WithEvents B_USB As System.Windows.Forms.RadioButton
    Friend WithEvents B_CW As System.Windows.Forms.RadioButton
    Friend WithEvents EINST As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort

End Class
