''' <summary>
''' Checks the combined axial force and bending of one span of the chosen sheet. N_Ed is typed by
''' the user, and Nc,Rd is looked up by thickness. M_Ed is the moment of the span stored in
''' Nr_prze_edy1, and M_Rd is the positive or negative resistance. The form shows the sum of the two
''' ratios; for example, 10/61.0 + 0.60/3.55 gives 0.33.
''' </summary>
Public Class IXREREN_F627typ

    Private Sub IXREREN_F627typ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        lblBlacha.Text = Msgtxt(23) & ":  " & Ident & "    t = " & Format(Grubot, "0.00") & " mm"
        lblPrzeslo.Text = "Przęsło nr " & Nr_prze_edy1
        lblWynik.Text = ""
    End Sub

    Private Sub cmdOblicz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOblicz.Click
        Dim t, NcRd, N_Ed, M_Ed, M_Rd, Wynik As Single
        N_Ed = CzytajSng(txtNEd.Text)
        ' Nc,Rd is the row of the sheet's parameter file whose t equals the sheet's thickness.
        FileOpen(1, Application.StartupPath & "\Baza\Param\BP2Par" & Format(NrParam, "##") & ".dan", OpenMode.Input)
        Do Until EOF(1)
            Input(1, t)
            Input(1, NcRd)
            ' When no row matches, the values from the last row read are used.
            If t = Grubot Then Exit Do
        Loop
        FileClose(1)
        M_Ed = Math.Abs(MD(Nr_prze_edy1))
        M_Rd = If(Pozytyw, T_MRp(Nr_t), T_MRn(Nr_t))
        Wynik = N_Ed / NcRd + M_Ed / M_Rd
        lblWynik.Text = "N/Nc,Rd + M/Mc,Rd = " & Format(Wynik, "0.00") & If(Wynik <= 1, " ≤ 1", " > 1 !")
    End Sub

End Class
