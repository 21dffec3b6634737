''' <summary>
''' Input window of the design program. On Load it reads the saved configuration and the message
''' texts, then fills the controls from the shared module variables. Its Oblicz button reads the
''' controls back into those same variables, checks them, runs the design, saves the configuration
''' and opens the results window. Typed numbers go through CzytajSng, which returns 0 and clears
''' WyjscieSng on empty or non-numeric text. Messages go through IXREREN_DL14, whose text is chosen
''' by DL14StyL before it is shown.
''' </summary>
Public Class IXREREN_Dane

    Private Sub IXREREN_Dane_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: every value copied into the controls below comes from what these calls
        ' read.
        Czytaj_cfg()
        Czytaj_MsgKas()
        Czytaj_MsgBle()
        Czytaj_Kat()

        cboSchemat.SelectedIndex = Schema
        txtL.Text = L
        txtB.Text = b
        txtObcOb.Text = Obc_ob
        txtObcCh.Text = Obc_ch
        ' Ugie and Nr_t are counted from 1, while the list indexes are counted from 0.
        cboUgiecie.SelectedIndex = Ugie - 1
        optPozytyw.Checked = Pozytyw
        optNegatyw.Checked = Not Pozytyw
        chkFire.Checked = (Fire_yes = 1)
        ' Fire_lim is kept as a fraction and shown as a percentage, so 0.75 shows as 75; Oblicz
        ' divides by 100 again.
        txtFireLim.Text = 100 * Fire_lim
        optSzuka1.Checked = (TypWym = 1)
        optSzuka2.Checked = (TypWym = 2)
        optSzuka3.Checked = (TypWym = 3)
        For i As Integer = 1 To Ile_t
            cboBlacha.Items.Add(Lista_blach(i) & "  t = " & Format(tk(i), "0.00"))
        Next
        cboBlacha.SelectedIndex = Nr_t - 1
        ' Jezyk 2 to 6 from B2Main.cfg have no entry in the list and leave it unselected.
        If Jezyk < cboJezyk.Items.Count Then cboJezyk.SelectedIndex = Jezyk
    End Sub

    Private Sub cboJezyk_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJezyk.SelectedIndexChanged
        ' Setting SelectedIndex in Load also raises this event, and when the index matches Jezyk
        ' nothing is saved or reread.
        If cboJezyk.SelectedIndex = Jezyk Then Exit Sub
        Jezyk = cboJezyk.SelectedIndex
        ' The choice is saved first and the message texts are then reread, so the new language
        ' applies at once.
        Zapisz_Jezyk()
        Czytaj_MsgKas()
        Czytaj_MsgBle()
    End Sub

    Private Sub cmdOblicz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOblicz.Click
        ' The flag is set once here and tested once after all five reads, so any bad field stops
        ' the run.
        WyjscieSng = True
        L = CzytajSng(txtL.Text)
        b = CzytajSng(txtB.Text)
        Obc_ob = CzytajSng(txtObcOb.Text)
        Obc_ch = CzytajSng(txtObcCh.Text)
        Fire_lim = CzytajSng(txtFireLim.Text) / 100
        If Not WyjscieSng Then
            ' Style 8 is the unreadable-field message, and the form stays open with what was
            ' typed.
            DL14StyL = 8
            IXREREN_DL14.ShowDialog()
            Exit Sub
        End If

        Schema = cboSchemat.SelectedIndex
        ' KodPrzes carries the scheme to later steps; IXREREN_Styki picks the joint type by it.
        KodPrzes = Schema
        ' Schemes 3 and 4 are the two- and three-span sheets joined by an overlap.
        Liczba_przes = Choose(Schema + 1, 1, 2, 3, 2, 3)
        Ugie = cboUgiecie.SelectedIndex + 1
        Pozytyw = optPozytyw.Checked
        Fire_yes = If(chkFire.Checked, 1, 0)
        ' If neither of the first two options is checked, the search type is 3.
        Szuka = If(optSzuka1.Checked, 1, If(optSzuka2.Checked, 2, 3))
        TypWym = Szuka
        Nr_t = cboBlacha.SelectedIndex + 1

        ' For three spans, L = 4666 passes the 14 m limit and 4667 fails; Dalej in the dialog sets
        ' Kontynuacja to True and lets the run go on.
        Sprawdz_dlug()
        If Not Kontynuacja Then
            DL14StyL = 1
            IXREREN_DL14.ShowDialog()
            If Not Kontynuacja Then Exit Sub
        End If

        Wymiaruj()
        ZapiszK_cfg()
        ' The form is hidden rather than closed, so Back in the results window can show it again.
        Me.Hide()
        IXREREN_Wyniki.ShowDialog()
        ' Exit leaves KoniecG = 0 and ends the program; Back (1) has shown this form again.
        If KoniecG = 0 Then Me.Close()
    End Sub

End Class
