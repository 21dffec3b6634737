<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IXREREN_Pytanie3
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdSkrajne = New System.Windows.Forms.Button()
        Me.cmdSrodkowe = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Sprawdzenie (6.27) dla przęsła:"
        '
        'cmdSkrajne
        '
        Me.cmdSkrajne.Location = New System.Drawing.Point(15, 45)
        Me.cmdSkrajne.Name = "cmdSkrajne"
        Me.cmdSkrajne.Size = New System.Drawing.Size(130, 29)
        Me.cmdSkrajne.TabIndex = 0
        Me.cmdSkrajne.Text = "Przęsło skrajne"
        '
        'cmdSrodkowe
        '
        Me.cmdSrodkowe.Location = New System.Drawing.Point(160, 45)
        Me.cmdSrodkowe.Name = "cmdSrodkowe"
        Me.cmdSrodkowe.Size = New System.Drawing.Size(130, 29)
        Me.cmdSrodkowe.TabIndex = 1
        Me.cmdSrodkowe.Text = "Przęsło środkowe"
        '
        'IXREREN_Pytanie3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(305, 88)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSkrajne)
        Me.Controls.Add(Me.cmdSrodkowe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "IXREREN_Pytanie3"
        Me.Text = "(6.27) M+N"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSkrajne As System.Windows.Forms.Button
    Friend WithEvents cmdSrodkowe As System.Windows.Forms.Button
End Class
