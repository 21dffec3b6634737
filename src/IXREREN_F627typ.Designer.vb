<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IXREREN_F627typ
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
        Me.lblBlacha = New System.Windows.Forms.Label()
        Me.lblPrzeslo = New System.Windows.Forms.Label()
        Me.Label_txtNEd = New System.Windows.Forms.Label()
        Me.txtNEd = New System.Windows.Forms.TextBox()
        Me.lblWynik = New System.Windows.Forms.Label()
        Me.cmdOblicz = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblBlacha
        '
        Me.lblBlacha.AutoSize = True
        Me.lblBlacha.Location = New System.Drawing.Point(12, 18)
        Me.lblBlacha.Text = ""
        Me.lblBlacha.Name = "lblBlacha"
        Me.lblBlacha.TabIndex = 0
        '
        'lblPrzeslo
        '
        Me.lblPrzeslo.AutoSize = True
        Me.lblPrzeslo.Location = New System.Drawing.Point(12, 46)
        Me.lblPrzeslo.Text = ""
        Me.lblPrzeslo.Name = "lblPrzeslo"
        Me.lblPrzeslo.TabIndex = 1
        '
        'Label_txtNEd
        '
        Me.Label_txtNEd.AutoSize = True
        Me.Label_txtNEd.Location = New System.Drawing.Point(12, 74)
        Me.Label_txtNEd.Text = "Siła osiowa NEd [kN/m]"
        Me.Label_txtNEd.Name = "Label_txtNEd"
        Me.Label_txtNEd.TabIndex = 2
        '
        'txtNEd
        '
        Me.txtNEd.Location = New System.Drawing.Point(220, 71)
        Me.txtNEd.Size = New System.Drawing.Size(140, 20)
        Me.txtNEd.Name = "txtNEd"
        Me.txtNEd.TabIndex = 3
        '
        'lblWynik
        '
        Me.lblWynik.AutoSize = True
        Me.lblWynik.Location = New System.Drawing.Point(12, 102)
        Me.lblWynik.Text = ""
        Me.lblWynik.Name = "lblWynik"
        Me.lblWynik.TabIndex = 4
        '
        'cmdOblicz
        '
        Me.cmdOblicz.Location = New System.Drawing.Point(260, 132)
        Me.cmdOblicz.Size = New System.Drawing.Size(100, 31)
        Me.cmdOblicz.Text = "Oblicz"
        Me.cmdOblicz.Name = "cmdOblicz"
        Me.cmdOblicz.TabIndex = 5
        '
        'IXREREN_F627typ
        '
        Me.AcceptButton = Me.cmdOblicz
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 177)
        Me.Controls.Add(Me.lblBlacha)
        Me.Controls.Add(Me.lblPrzeslo)
        Me.Controls.Add(Me.Label_txtNEd)
        Me.Controls.Add(Me.txtNEd)
        Me.Controls.Add(Me.lblWynik)
        Me.Controls.Add(Me.cmdOblicz)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "IXREREN_F627typ"
        Me.Text = "(6.27) M+N"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblBlacha As System.Windows.Forms.Label
    Friend WithEvents lblPrzeslo As System.Windows.Forms.Label
    Friend WithEvents Label_txtNEd As System.Windows.Forms.Label
    Friend WithEvents txtNEd As System.Windows.Forms.TextBox
    Friend WithEvents lblWynik As System.Windows.Forms.Label
    Friend WithEvents cmdOblicz As System.Windows.Forms.Button
End Class
