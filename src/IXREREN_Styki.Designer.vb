<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IXREREN_Styki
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
        Me.Label_txtNazwaWkr = New System.Windows.Forms.Label()
        Me.txtNazwaWkr = New System.Windows.Forms.TextBox()
        Me.Label_txtNosLacz = New System.Windows.Forms.Label()
        Me.txtNosLacz = New System.Windows.Forms.TextBox()
        Me.Label_txtZakl = New System.Windows.Forms.Label()
        Me.txtZakl = New System.Windows.Forms.TextBox()
        Me.Label_txtAram = New System.Windows.Forms.Label()
        Me.txtAram = New System.Windows.Forms.TextBox()
        Me.cmdOblicz = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_txtNazwaWkr
        '
        Me.Label_txtNazwaWkr.AutoSize = True
        Me.Label_txtNazwaWkr.Location = New System.Drawing.Point(12, 18)
        Me.Label_txtNazwaWkr.Text = "Łącznik"
        Me.Label_txtNazwaWkr.Name = "Label_txtNazwaWkr"
        Me.Label_txtNazwaWkr.TabIndex = 0
        '
        'txtNazwaWkr
        '
        Me.txtNazwaWkr.Location = New System.Drawing.Point(220, 15)
        Me.txtNazwaWkr.Size = New System.Drawing.Size(140, 20)
        Me.txtNazwaWkr.Name = "txtNazwaWkr"
        Me.txtNazwaWkr.TabIndex = 1
        '
        'Label_txtNosLacz
        '
        Me.Label_txtNosLacz.AutoSize = True
        Me.Label_txtNosLacz.Location = New System.Drawing.Point(12, 46)
        Me.Label_txtNosLacz.Text = "Nośność jednego łącznika [kN]"
        Me.Label_txtNosLacz.Name = "Label_txtNosLacz"
        Me.Label_txtNosLacz.TabIndex = 2
        '
        'txtNosLacz
        '
        Me.txtNosLacz.Location = New System.Drawing.Point(220, 43)
        Me.txtNosLacz.Size = New System.Drawing.Size(140, 20)
        Me.txtNosLacz.Name = "txtNosLacz"
        Me.txtNosLacz.TabIndex = 3
        '
        'Label_txtZakl
        '
        Me.Label_txtZakl.AutoSize = True
        Me.Label_txtZakl.Location = New System.Drawing.Point(12, 74)
        Me.Label_txtZakl.Text = "Zakład [mm]"
        Me.Label_txtZakl.Name = "Label_txtZakl"
        Me.Label_txtZakl.TabIndex = 4
        '
        'txtZakl
        '
        Me.txtZakl.Location = New System.Drawing.Point(220, 71)
        Me.txtZakl.Size = New System.Drawing.Size(140, 20)
        Me.txtZakl.Name = "txtZakl"
        Me.txtZakl.TabIndex = 5
        '
        'Label_txtAram
        '
        Me.Label_txtAram.AutoSize = True
        Me.Label_txtAram.Location = New System.Drawing.Point(12, 102)
        Me.Label_txtAram.Text = "Odległość a [mm]"
        Me.Label_txtAram.Name = "Label_txtAram"
        Me.Label_txtAram.TabIndex = 6
        '
        'txtAram
        '
        Me.txtAram.Location = New System.Drawing.Point(220, 99)
        Me.txtAram.Size = New System.Drawing.Size(140, 20)
        Me.txtAram.Name = "txtAram"
        Me.txtAram.TabIndex = 7
        '
        'cmdOblicz
        '
        Me.cmdOblicz.Location = New System.Drawing.Point(260, 132)
        Me.cmdOblicz.Size = New System.Drawing.Size(100, 31)
        Me.cmdOblicz.Text = "Oblicz"
        Me.cmdOblicz.Name = "cmdOblicz"
        Me.cmdOblicz.TabIndex = 8
        '
        'IXREREN_Styki
        '
        Me.AcceptButton = Me.cmdOblicz
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 177)
        Me.Controls.Add(Me.Label_txtNazwaWkr)
        Me.Controls.Add(Me.txtNazwaWkr)
        Me.Controls.Add(Me.Label_txtNosLacz)
        Me.Controls.Add(Me.txtNosLacz)
        Me.Controls.Add(Me.Label_txtZakl)
        Me.Controls.Add(Me.txtZakl)
        Me.Controls.Add(Me.Label_txtAram)
        Me.Controls.Add(Me.txtAram)
        Me.Controls.Add(Me.cmdOblicz)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "IXREREN_Styki"
        Me.Text = "Połączenie blach nad podporą"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_txtNazwaWkr As System.Windows.Forms.Label
    Friend WithEvents txtNazwaWkr As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtNosLacz As System.Windows.Forms.Label
    Friend WithEvents txtNosLacz As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtZakl As System.Windows.Forms.Label
    Friend WithEvents txtZakl As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtAram As System.Windows.Forms.Label
    Friend WithEvents txtAram As System.Windows.Forms.TextBox
    Friend WithEvents cmdOblicz As System.Windows.Forms.Button
End Class
