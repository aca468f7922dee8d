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
        Me.EIN = New System.Windows.Forms.Button
        Me.AUS = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.STA = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'EIN
        '
        Me.EIN.Location = New System.Drawing.Point(63, 36)
        Me.EIN.Name = "EIN"
        Me.EIN.Size = New System.Drawing.Size(75, 23)
        Me.EIN.TabIndex = 0
        Me.EIN.Text = "Takt EIN"
        Me.EIN.UseVisualStyleBackColor = True
        '
        'AUS
        '
        Me.AUS.Location = New System.Drawing.Point(63, 85)
        Me.AUS.Name = "AUS"
        Me.AUS.Size = New System.Drawing.Size(75, 23)
        Me.AUS.TabIndex = 1
        Me.AUS.Text = "Takt AUS"
        Me.AUS.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'STA
        '
        Me.STA.Location = New System.Drawing.Point(63, 134)
        Me.STA.Name = "STA"
        Me.STA.Size = New System.Drawing.Size(75, 20)
        Me.STA.TabIndex = 2
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(195, 183)
        Me.Controls.Add(Me.STA)
        Me.Controls.Add(Me.AUS)
        Me.Controls.Add(Me.EIN)
        Me.Name = "Form1"
        Me.Text = "Beispiel 4: USB"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EIN As System.Windows.Forms.Button
    Friend WithEvents AUS As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents STA As System.Windows.Forms.TextBox

End Class
