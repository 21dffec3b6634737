<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IXREREN_DL14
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IXREREN_DL14))
        Me.cmdDalej_0 = New System.Windows.Forms.Button()
        Me.Picture2_1 = New System.Windows.Forms.PictureBox()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Picture2_2 = New System.Windows.Forms.PictureBox()
        Me.btnWroc = New System.Windows.Forms.Button()
        CType(Me.Picture2_1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Picture1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Picture2_2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'cmdDalej_0
        '
        Me.cmdDalej_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.cmdDalej_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.cmdDalej_0.ForeColor = System.Drawing.Color.White
        Me.cmdDalej_0.Location = New System.Drawing.Point(225, 147)
        Me.cmdDalej_0.Name = "cmdDalej_0"
        Me.cmdDalej_0.Size = New System.Drawing.Size(100, 31)
        Me.cmdDalej_0.TabIndex = 0
        Me.cmdDalej_0.Text = "Button1"
        Me.cmdDalej_0.UseVisualStyleBackColor = false
        '
        'Picture2_1
        '
        Me.Picture2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture2_1.Image = CType(resources.GetObject("Picture2_1.Image"),System.Drawing.Image)
        Me.Picture2_1.Location = New System.Drawing.Point(16, 20)
        Me.Picture2_1.Name = "Picture2_1"
        Me.Picture2_1.Size = New System.Drawing.Size(44, 47)
        Me.Picture2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture2_1.TabIndex = 1
        Me.Picture2_1.TabStop = false
        '
        'Picture1
        '
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"),System.Drawing.Image)
        Me.Picture1.Location = New System.Drawing.Point(199, 20)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(105, 44)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture1.TabIndex = 2
        Me.Picture1.TabStop = false
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Picture2_2
        '
        Me.Picture2_2.Image = CType(resources.GetObject("Picture2_2.Image"),System.Drawing.Image)
        Me.Picture2_2.Location = New System.Drawing.Point(18, 20)
        Me.Picture2_2.Name = "Picture2_2"
        Me.Picture2_2.Size = New System.Drawing.Size(42, 45)
        Me.Picture2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture2_2.TabIndex = 1
        Me.Picture2_2.TabStop = false
        '
        'btnWroc
        '
        Me.btnWroc.BackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.btnWroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.btnWroc.ForeColor = System.Drawing.Color.White
        Me.btnWroc.Location = New System.Drawing.Point(18, 147)
        Me.btnWroc.Name = "btnWroc"
        Me.btnWroc.Size = New System.Drawing.Size(100, 31)
        Me.btnWroc.TabIndex = 42
        Me.btnWroc.Text = "<< Wróć"
        Me.btnWroc.UseVisualStyleBackColor = false
        '
        'IXREREN_DL14
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = true
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(376, 195)
        Me.ControlBox = false
        Me.Controls.Add(Me.btnWroc)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Picture2_2)
        Me.Controls.Add(Me.Picture2_1)
        Me.Controls.Add(Me.cmdDalej_0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "IXREREN_DL14"
        Me.TopMost = true
        CType(Me.Picture2_1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Picture1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Picture2_2,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents cmdDalej_0 As System.Windows.Forms.Button
    Friend WithEvents Picture2_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Picture2_2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnWroc As System.Windows.Forms.Button
End Class
