Public Class IXREREN_Styki

    Private Sub IXREREN_Styki_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        ' Schemes 1 and 2 join a continuous sheet over the support; 3 and 4 lap two sheets there.
        If KodPrzes <= 2 Then TypSt = 0 Else TypSt = 1
    End Sub

    Private Sub cmdOblicz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOblicz.Click
        WyjscieSng = True
        NazwaWkr = txtNazwaWkr.Text
        Nos_lacz = CzytajSng(txtNosLacz.Text)
        Zakl = CzytajSng(txtZakl.Text)
        A_ram = CzytajSng(txtAram.Text)
        If Not WyjscieSng Then
            DL14StyL = 8
            IXREREN_DL14.ShowDialog()
            Exit Sub
        End If
        If Zakl < Int(0.08 * L) Or Zakl > Int(0.12 * L) Then
            DL14StyL = 9
            IXREREN_DL14.ShowDialog()
            Exit Sub
        End If

        ' The joint at the first interior support, from the design run that Oblicz left.
        Nr_podp = "2"
        Muc = Math.Abs(MS(2))
        Quc = Math.Abs(RR(2)) / 2
        If TypSt = 0 Then
            ' Fasteners per metre in each of the two rows, a in m.
            Ile_wkr = Math.Ceiling((Muc / (A_ram / 1000) + Quc) / Nos_lacz)
        Else
            Nuc(1) = Muc / (Zakl / 1000) + Quc
            Nuc(2) = Muc / (Zakl / 1000)
            Ile_wkr = Math.Ceiling(Nuc(1) / Nos_lacz)
            Ile_wkr2 = Math.Ceiling(Nuc(2) / Nos_lacz)
        End If
        IXREREN_StyWyn.ShowDialog()
        If Not Kontynuacja Then Me.Close()
    End Sub

End Class
