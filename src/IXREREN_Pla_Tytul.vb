''' <summary>
''' Lets the user edit the two header lines Nagl4 and Nagl6; the boxes start from the shared values,
''' and OK writes them back for the results sheet.
''' </summary>
Public Class IXREREN_Pla_Tytul

    Private Sub IXREREN_Pla_Tytul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CenterToScreen()
        txtNagl4.Text = Nagl4
        txtNagl6.Text = Nagl6
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Nagl4 = txtNagl4.Text
        Nagl6 = txtNagl6.Text
        Me.Close()
    End Sub

End Class
