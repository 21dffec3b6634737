''' <summary>
''' Asks whether the span is an end span or a middle span and stores 1 or 2 in Nr_prze_edy1 for
''' IXREREN_F627typ to pick MD by; closing the window any other way leaves the value unchanged.
''' </summary>
Public Class IXREREN_Pytanie3

    Private Sub IXREREN_Pytanie3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CenterToScreen()
    End Sub

    Private Sub cmdSkrajne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSkrajne.Click
        Nr_prze_edy1 = 1
        Me.Close()
    End Sub

    Private Sub cmdSrodkowe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSrodkowe.Click
        Nr_prze_edy1 = 2
        Me.Close()
    End Sub

End Class
