<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IXREREN_Dane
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
        Me.Label_cboSchemat = New System.Windows.Forms.Label()
        Me.cboSchemat = New System.Windows.Forms.ComboBox()
        Me.Label_txtL = New System.Windows.Forms.Label()
        Me.txtL = New System.Windows.Forms.TextBox()
        Me.Label_txtB = New System.Windows.Forms.Label()
        Me.txtB = New System.Windows.Forms.TextBox()
        Me.Label_txtObcOb = New System.Windows.Forms.Label()
        Me.txtObcOb = New System.Windows.Forms.TextBox()
        Me.Label_txtObcCh = New System.Windows.Forms.Label()
        Me.txtObcCh = New System.Windows.Forms.TextBox()
        Me.Label_cboUgiecie = New System.Windows.Forms.Label()
        Me.cboUgiecie = New System.Windows.Forms.ComboBox()
        Me.optPozytyw = New System.Windows.Forms.RadioButton()
        Me.optNegatyw = New System.Windows.Forms.RadioButton()
        Me.chkFire = New System.Windows.Forms.CheckBox()
        Me.txtFireLim = New System.Windows.Forms.TextBox()
        Me.optSzuka1 = New System.Windows.Forms.RadioButton()
        Me.optSzuka2 = New System.Windows.Forms.RadioButton()
        Me.optSzuka3 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboBlacha = New System.Windows.Forms.ComboBox()
        Me.Label_cboJezyk = New System.Windows.Forms.Label()
        Me.cboJezyk = New System.Windows.Forms.ComboBox()
        Me.cmdOblicz = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label_cboSchemat
        '
        Me.Label_cboSchemat.AutoSize = True
        Me.Label_cboSchemat.Location = New System.Drawing.Point(12, 18)
        Me.Label_cboSchemat.Text = "Schemat statyczny"
        Me.Label_cboSchemat.Name = "Label_cboSchemat"
        Me.Label_cboSchemat.TabIndex = 0
        '
        'cboSchemat
        '
        Me.cboSchemat.Location = New System.Drawing.Point(250, 15)
        Me.cboSchemat.Size = New System.Drawing.Size(200, 20)
        Me.cboSchemat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSchemat.Items.AddRange(New Object() {"Belka jednoprzęsłowa", "Belka dwuprzęsłowa", "Belka trzyprzęsłowa", "Dwa przęsła, blachy łączone na zakład", "Trzy przęsła, blachy łączone na zakład"})
        Me.cboSchemat.Name = "cboSchemat"
        Me.cboSchemat.TabIndex = 1
        '
        'Label_txtL
        '
        Me.Label_txtL.AutoSize = True
        Me.Label_txtL.Location = New System.Drawing.Point(12, 46)
        Me.Label_txtL.Text = "Rozpiętość przęsła L [mm]"
        Me.Label_txtL.Name = "Label_txtL"
        Me.Label_txtL.TabIndex = 2
        '
        'txtL
        '
        Me.txtL.Location = New System.Drawing.Point(250, 43)
        Me.txtL.Size = New System.Drawing.Size(100, 20)
        Me.txtL.Name = "txtL"
        Me.txtL.TabIndex = 3
        '
        'Label_txtB
        '
        Me.Label_txtB.AutoSize = True
        Me.Label_txtB.Location = New System.Drawing.Point(12, 74)
        Me.Label_txtB.Text = "Szerokość podpory b [mm]"
        Me.Label_txtB.Name = "Label_txtB"
        Me.Label_txtB.TabIndex = 4
        '
        'txtB
        '
        Me.txtB.Location = New System.Drawing.Point(250, 71)
        Me.txtB.Size = New System.Drawing.Size(100, 20)
        Me.txtB.Name = "txtB"
        Me.txtB.TabIndex = 5
        '
        'Label_txtObcOb
        '
        Me.Label_txtObcOb.AutoSize = True
        Me.Label_txtObcOb.Location = New System.Drawing.Point(12, 102)
        Me.Label_txtObcOb.Text = "Obciążenie obliczeniowe [kN/m2]"
        Me.Label_txtObcOb.Name = "Label_txtObcOb"
        Me.Label_txtObcOb.TabIndex = 6
        '
        'txtObcOb
        '
        Me.txtObcOb.Location = New System.Drawing.Point(250, 99)
        Me.txtObcOb.Size = New System.Drawing.Size(100, 20)
        Me.txtObcOb.Name = "txtObcOb"
        Me.txtObcOb.TabIndex = 7
        '
        'Label_txtObcCh
        '
        Me.Label_txtObcCh.AutoSize = True
        Me.Label_txtObcCh.Location = New System.Drawing.Point(12, 130)
        Me.Label_txtObcCh.Text = "Obciążenie charakterystyczne [kN/m2]"
        Me.Label_txtObcCh.Name = "Label_txtObcCh"
        Me.Label_txtObcCh.TabIndex = 8
        '
        'txtObcCh
        '
        Me.txtObcCh.Location = New System.Drawing.Point(250, 127)
        Me.txtObcCh.Size = New System.Drawing.Size(100, 20)
        Me.txtObcCh.Name = "txtObcCh"
        Me.txtObcCh.TabIndex = 9
        '
        'Label_cboUgiecie
        '
        Me.Label_cboUgiecie.AutoSize = True
        Me.Label_cboUgiecie.Location = New System.Drawing.Point(12, 158)
        Me.Label_cboUgiecie.Text = "Ugięcie dopuszczalne"
        Me.Label_cboUgiecie.Name = "Label_cboUgiecie"
        Me.Label_cboUgiecie.TabIndex = 10
        '
        'cboUgiecie
        '
        Me.cboUgiecie.Location = New System.Drawing.Point(250, 155)
        Me.cboUgiecie.Size = New System.Drawing.Size(200, 20)
        Me.cboUgiecie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUgiecie.Items.AddRange(New Object() {"L/150", "L/200", "L/300"})
        Me.cboUgiecie.Name = "cboUgiecie"
        Me.cboUgiecie.TabIndex = 11
        '
        'optPozytyw
        '
        Me.optPozytyw.AutoSize = True
        Me.optPozytyw.Location = New System.Drawing.Point(12, 183)
        Me.optPozytyw.Text = "Położenie pozytywowe"
        Me.optPozytyw.Name = "optPozytyw"
        Me.optPozytyw.TabIndex = 12
        '
        'optNegatyw
        '
        Me.optNegatyw.AutoSize = True
        Me.optNegatyw.Location = New System.Drawing.Point(250, 183)
        Me.optNegatyw.Text = "Położenie negatywowe"
        Me.optNegatyw.Name = "optNegatyw"
        Me.optNegatyw.TabIndex = 13
        '
        'chkFire
        '
        Me.chkFire.AutoSize = True
        Me.chkFire.Location = New System.Drawing.Point(12, 211)
        Me.chkFire.Text = "Sprawdzenie ppoż., wykorzystanie nośności do [%]"
        Me.chkFire.Name = "chkFire"
        Me.chkFire.TabIndex = 14
        '
        'txtFireLim
        '
        Me.txtFireLim.Location = New System.Drawing.Point(350, 211)
        Me.txtFireLim.Size = New System.Drawing.Size(100, 20)
        Me.txtFireLim.Name = "txtFireLim"
        Me.txtFireLim.TabIndex = 15
        '
        'optSzuka1
        '
        Me.optSzuka1.AutoSize = True
        Me.optSzuka1.Location = New System.Drawing.Point(0, 0)
        Me.optSzuka1.Text = "Najlżejsza blacha spełniająca warunki"
        Me.optSzuka1.Name = "optSzuka1"
        Me.optSzuka1.TabIndex = 16
        '
        'optSzuka2
        '
        Me.optSzuka2.AutoSize = True
        Me.optSzuka2.Location = New System.Drawing.Point(0, 24)
        Me.optSzuka2.Text = "Wszystkie blachy spełniające warunki"
        Me.optSzuka2.Name = "optSzuka2"
        Me.optSzuka2.TabIndex = 17
        '
        'optSzuka3
        '
        Me.optSzuka3.AutoSize = True
        Me.optSzuka3.Location = New System.Drawing.Point(0, 48)
        Me.optSzuka3.Text = "Sprawdzenie wybranej blachy"
        Me.optSzuka3.Name = "optSzuka3"
        Me.optSzuka3.TabIndex = 18
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(12, 239)
        Me.Panel1.Size = New System.Drawing.Size(236, 72)
        Me.Panel1.Controls.Add(Me.optSzuka1)
        Me.Panel1.Controls.Add(Me.optSzuka2)
        Me.Panel1.Controls.Add(Me.optSzuka3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 19
        '
        'cboBlacha
        '
        Me.cboBlacha.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBlacha.Location = New System.Drawing.Point(250, 285)
        Me.cboBlacha.Size = New System.Drawing.Size(200, 20)
        Me.cboBlacha.Name = "cboBlacha"
        Me.cboBlacha.TabIndex = 20
        '
        'Label_cboJezyk
        '
        Me.Label_cboJezyk.AutoSize = True
        Me.Label_cboJezyk.Location = New System.Drawing.Point(12, 324)
        Me.Label_cboJezyk.Text = "Język"
        Me.Label_cboJezyk.Name = "Label_cboJezyk"
        Me.Label_cboJezyk.TabIndex = 21
        '
        'cboJezyk
        '
        Me.cboJezyk.Location = New System.Drawing.Point(250, 321)
        Me.cboJezyk.Size = New System.Drawing.Size(200, 20)
        Me.cboJezyk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJezyk.Items.AddRange(New Object() {"Polski", "English"})
        Me.cboJezyk.Name = "cboJezyk"
        Me.cboJezyk.TabIndex = 22
        '
        'cmdOblicz
        '
        Me.cmdOblicz.Location = New System.Drawing.Point(350, 354)
        Me.cmdOblicz.Size = New System.Drawing.Size(100, 31)
        Me.cmdOblicz.Text = "Oblicz"
        Me.cmdOblicz.Name = "cmdOblicz"
        Me.cmdOblicz.TabIndex = 23
        '
        'IXREREN_Dane
        '
        Me.AcceptButton = Me.cmdOblicz
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 399)
        Me.Controls.Add(Me.Label_cboSchemat)
        Me.Controls.Add(Me.cboSchemat)
        Me.Controls.Add(Me.Label_txtL)
        Me.Controls.Add(Me.txtL)
        Me.Controls.Add(Me.Label_txtB)
        Me.Controls.Add(Me.txtB)
        Me.Controls.Add(Me.Label_txtObcOb)
        Me.Controls.Add(Me.txtObcOb)
        Me.Controls.Add(Me.Label_txtObcCh)
        Me.Controls.Add(Me.txtObcCh)
        Me.Controls.Add(Me.Label_cboUgiecie)
        Me.Controls.Add(Me.cboUgiecie)
        Me.Controls.Add(Me.optPozytyw)
        Me.Controls.Add(Me.optNegatyw)
        Me.Controls.Add(Me.chkFire)
        Me.Controls.Add(Me.txtFireLim)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cboBlacha)
        Me.Controls.Add(Me.Label_cboJezyk)
        Me.Controls.Add(Me.cboJezyk)
        Me.Controls.Add(Me.cmdOblicz)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "IXREREN_Dane"
        Me.Text = "Dane"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_cboSchemat As System.Windows.Forms.Label
    Friend WithEvents cboSchemat As System.Windows.Forms.ComboBox
    Friend WithEvents Label_txtL As System.Windows.Forms.Label
    Friend WithEvents txtL As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtB As System.Windows.Forms.Label
    Friend WithEvents txtB As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtObcOb As System.Windows.Forms.Label
    Friend WithEvents txtObcOb As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtObcCh As System.Windows.Forms.Label
    Friend WithEvents txtObcCh As System.Windows.Forms.TextBox
    Friend WithEvents Label_cboUgiecie As System.Windows.Forms.Label
    Friend WithEvents cboUgiecie As System.Windows.Forms.ComboBox
    Friend WithEvents optPozytyw As System.Windows.Forms.RadioButton
    Friend WithEvents optNegatyw As System.Windows.Forms.RadioButton
    Friend WithEvents chkFire As System.Windows.Forms.CheckBox
    Friend WithEvents txtFireLim As System.Windows.Forms.TextBox
    Friend WithEvents optSzuka1 As System.Windows.Forms.RadioButton
    Friend WithEvents optSzuka2 As System.Windows.Forms.RadioButton
    Friend WithEvents optSzuka3 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboBlacha As System.Windows.Forms.ComboBox
    Friend WithEvents Label_cboJezyk As System.Windows.Forms.Label
    Friend WithEvents cboJezyk As System.Windows.Forms.ComboBox
    Friend WithEvents cmdOblicz As System.Windows.Forms.Button
End Class
