' The input window IXREREN_Dane and the design run behind its Oblicz button.
Public Class DaneTesty
    ''' <summary>
    ''' Przygotuj points StartupPath at the build folder and sets Jezyk to 0, so every test starts
    ''' from the Polish texts.
    ''' </summary>
    Public Sub New()
        Przygotuj()
    End Sub

    <Fact>
    Public Sub Oblicz_pokazuje_blachy_ktore_spelniaja_warunki()
        ' These are the default form instances that cmdOblicz shows, so handlers added here reach
        ' the dialogs it opens.
        Dim d = Formy.IXREREN_Dane, w = Formy.IXREREN_Wyniki
        d.Show()
        ' Scheme 1 is two spans of 3 m; the decimal comma in "2,2" is accepted by CzytajSng.
        d.cboSchemat.SelectedIndex = 1
        d.txtL.Text = "3000" : d.txtB.Text = "100" : d.txtObcOb.Text = "3" : d.txtObcCh.Text = "2,2"
        d.cboUgiecie.SelectedIndex = 1 : d.optPozytyw.Checked = True : d.chkFire.Checked = False
        d.optSzuka2.Checked = True
        Dim Arkusz As String = Nothing
        ' The answer is queued before the click because ShowDialog inside Oblicz blocks. When the
        ' results window loads, the answer reads Pla.wyd and presses Exit.
        Odpowiedz(w, Sub()
                         Arkusz = Plik("Pla.wyd")
                         w.tbrExit.PerformClick()
                     End Sub)
        d.cmdOblicz.PerformClick()

        ' TR50 0.75 fails at the support (qL²/8 = 3.375 against MRn = 3.20); the rest pass.
        Assert.Equal(5, nrOK)
        ' The passing sheets are held from index 1 to nrOK in NazOK and tOK.
        Assert.Equal({"TR50 0.88", "TR50 1.00", "TR80 0.75", "TR80 0.88", "TR80 1.00"}, Enumerable.Range(1, 5).Select(Function(i) NazOK(i) & " " & Format(tOK(i), "0.00")))
        Assert.Contains("TR80", Arkusz)
        ' TR50 0.88: support moment qL²/8 against MRn = 4.16 with shear 5qL/8 against VR = 52.
        Assert.Equal(Math.Sqrt((3 * 3 ^ 2 / 8 / 4.16) ^ 2 + (5 * 3 * 3 / 8 / 52) ^ 2), CDbl(WykorzW(1)), 3)
        ' The lightest of them is TR80 0.75 (G = 0.079).
        Assert.Equal(3, ilekka)
        ' The form was hidden before the results window opened, and Exit, with KoniecG = 0, closed
        ' it.
        Assert.False(d.Visible)
    End Sub

    <Fact>
    Public Sub Oblicz_z_pustym_polem_pokazuje_komunikat_i_zostaje()
        Dim d = Formy.IXREREN_Dane, k = Formy.IXREREN_DL14, w = Formy.IXREREN_Wyniki
        d.Show()
        ' An empty field reads as 0 and clears WyjscieSng, so Oblicz stops before the design run.
        d.txtObcCh.Text = ""
        Dim Styl As Integer = 0, Wyniki As Boolean = False
        Odpowiedz(k, Sub()
                         Styl = DL14StyL
                         k.btnWroc.PerformClick()
                     End Sub)
        ' The handler is kept so it can be removed: the results window must not open here, and a
        ' leftover answer would fire when a later test shows it.
        Dim h = Odpowiedz(w, Sub()
                                 Wyniki = True
                                 w.tbrExit.PerformClick()
                             End Sub)
        d.cmdOblicz.PerformClick()
        RemoveHandler w.Load, h
        Assert.Equal(8, Styl)
        Assert.False(WyjscieSng)
        Assert.False(Wyniki)
        ' After style 8 the input form stays open for correction.
        Assert.True(d.Visible)
        d.Close()
    End Sub

    <Fact>
    Public Sub Start_z_jezykiem_spoza_listy_czyta_teksty_angielskie()
        ' Jezyk 4 is written before Load, so the configuration holds a language with no entry in
        ' the list.
        Jezyk = 4 : Zapisz_Jezyk()
        Dim d = Formy.IXREREN_Dane
        Try
            d.Show()
            ' A language outside the list reads the English texts, as these two entries show.
            Assert.Equal({"RESULTS", "The overlap must lie between"}, {Msgtxt(10), MsgtxtBle(9)})
            ' With no selection, the language event leaves the saved setting alone.
            Assert.Equal(-1, d.cboJezyk.SelectedIndex)
        Finally
            d.Close()
            ' Polish is written back because the later tests read the same configuration files.
            Jezyk = 0 : Zapisz_Jezyk()
        End Try
    End Sub
End Class

' The rules that the design run rests on.
Public Class RamaTesty
    Public Sub New()
        Przygotuj()
    End Sub

    ''' <summary>
    ''' Warunek is a private array of IXREREN_Kas_Rama read by reflection; entries 6, 7 and 9 are
    ''' the checks used below.
    ''' </summary>
    Private Function Warunek(ByVal i As Integer) As Double
        Return CType(Pole(GetType(IXREREN_Kas_Rama), "Warunek"), Object())(i)
    End Function

    <Fact>
    Public Sub BelkaSt_jedno_przeslo_i_dwa_rowne()
        ' q = 2 kN/m on L = 5 m.
        Obc_ob = 2 : i_ana = 1
        For i As Integer = 1 To 2
            ' aobc 0 to bobc 5000 puts the load over each whole span.
            LSt(i) = 5000 : aobc(i) = 0 : bobc(i) = 5000
        Next
        Liczba_przes = 1
        ' One span gives a midspan moment of qL²/8 = 6.25 and reactions of qL/2 = 5.
        BelkaSt(2)
        Assert.Equal(2 * 5 ^ 2 / 8, MD(1), 3)
        Assert.Equal({5.0, 5.0}, {Math.Round(RR(1), 3), Math.Round(RR(2), 3)})

        Liczba_przes = 2
        BelkaSt(2)
        ' Two equal spans give end reactions of 3qL/8 = 3.75, a middle reaction of 10qL/8 = 12.5
        ' and a support moment of -qL²/8 = -6.25.
        Assert.Equal({3.75, 12.5, 3.75}, {Math.Round(RR(1), 3), Math.Round(RR(2), 3), Math.Round(RR(3), 3)})
        Assert.Equal(-2 * 5 ^ 2 / 8, IXREREN_Kas_Module.MS(2), 3)
        ' The interior support seen from span 1's right end and from span 2's left end.
        Assert.Equal({-6.25, -6.25, 6.25, 6.25}, {Math.Round(MD1(1), 3), Math.Round(MG1(1), 3), Math.Round(Math.Abs(VD(1)), 3), Math.Round(Math.Abs(VG(1)), 3)})
    End Sub

    <Fact>
    Public Sub NosnBZp_wybiera_k8_k10_lub_k11r_i_sumuje_M_i_V_pod_pierwiastkiem()
        ' Two spans; MRp = 4, MRn = 3, VR = 10. Entry 6 is k10 = RR(2)/(2 Axp), entry 7 the
        ' combined check over MD2, entry 9 the M+V check over MD1 and VD.
        Liczba_przes = 2 : RR(1) = 1 : RR(3) = 1 : MD(1) = 1 : MD(2) = 1
        MD1(1) = -1.8 : VD(1) = 8 : MG1(1) = -1 : MG2(1) = -1 : VG(1) = 1
        RR(2) = 1 : MD2(1) = -2.7
        ' This first call only measures k10 per unit of RR(2), so that later RR(2) values can
        ' produce a chosen k10.
        NosnBZp(1, 100, 5, 4, 3, 10)
        Dim k10 As Double = Warunek(6)
        ' MD1 of -1.8 against 3 gives 0.6 and VD of 8 against 10 gives 0.8; the square root of
        ' 0.36 + 0.64 is 1.0.
        Assert.Equal(1.0, Warunek(9), 6)
        For Each p In {New With {.k8 = 0.9, .k10 = 0.1, .Wynik = 0.8}, New With {.k8 = 1.2, .k10 = 0.1, .Wynik = 1.2},
                       New With {.k8 = 0.95, .k10 = 0.5, .Wynik = 1.16}, New With {.k8 = 0.1, .k10 = 1.5, .Wynik = 1.5}}
            ' MD2 is set to -3 k8 so that |MD2|/MRn equals k8, and RR(2) is scaled so that entry 6
            ' equals k10.
            MD2(1) = -3 * p.k8 : RR(2) = p.k10 / k10
            NosnBZp(1, 100, 5, 4, 3, 10)
            Assert.Equal(p.Wynik, Warunek(7), 6)
        Next
    End Sub

    <Fact>
    Public Sub NosnBZn_zawsze_k11r_i_M_i_V_pod_pierwiastkiem()
        Liczba_przes = 2 : RR(1) = 1 : RR(3) = 1 : MD(1) = 1 : MD(2) = 1
        MG1(1) = -1 : MG2(1) = -1 : VG(1) = 1 : RR(2) = 1
        ' As above, this call only measures k10 per unit of RR(2), here in the negative position.
        NosnBZn(1, 100, 5, 4, 3, 10)
        Dim k10 As Double = Warunek(6)
        ' k8 = |MD2| / MRp = 1.2 and k10 = 0.1 give 0.8 (1.2 + 0.1), not 1.2.
        MD2(1) = -4.8 : RR(2) = 0.1 / k10 : MD1(1) = 1.2 : VD(1) = 4
        NosnBZn(1, 100, 5, 4, 3, 10)
        Assert.Equal(1.04, Warunek(7), 6)
        ' M/MRp = 0.3 and V/VR = 0.4 give 0.5.
        Assert.Equal(0.5, Warunek(9), 6)
    End Sub

    <Fact>
    Public Sub CzytajSng_przecinek_kropka_puste_i_tekst()
        WyjscieSng = True
        ' A comma and a point both parse to 3.5, and good reads leave the flag True.
        Assert.Equal({3.5F, 3.5F}, {CzytajSng("3,5"), CzytajSng("3.5")})
        Assert.True(WyjscieSng)
        Assert.Equal(0F, CzytajSng(""))
        Assert.False(WyjscieSng)
        WyjscieSng = True
        Assert.Equal(0F, CzytajSng("abc"))
        Assert.False(WyjscieSng)
    End Sub

    <Fact>
    Public Sub Sprawdz_dlug_na_granicy_14_m()
        ' Three spans: 3 L against 14 m.
        KodPrzes = 2
        ' 3 × 4666 = 13998 mm is within 14 m; 3 × 4667 = 14001 mm is over.
        L = 4666 : Sprawdz_dlug()
        Assert.True(Kontynuacja)
        L = 4667 : Sprawdz_dlug()
        Assert.False(Kontynuacja)
    End Sub
End Class
