' The joints dialog IXREREN_Styki and the joints sheet IXREREN_StyWyn.
Public Class StykiTesty
    Public Sub New()
        Przygotuj()
    End Sub

    ''' <summary>
    ''' Two spans of 4 m under 1.5 kN/m2 (support moment 3.00, half the reaction 3.75), then Styki's
    ''' button with fastener resistance 2.5 kN, the given overlap and a = 50 mm. Gives the joints
    ''' sheet B2_St.wyd that StyWyn showed, or Nothing, and the message style shown, if any.
    ''' </summary>
    Private Function Styk(ByVal Schemat As Integer, ByVal Zaklad As String, ByRef Styl As Integer) As String
        Projekt(Schemat, 4000, 1.5, 1.1, False, 1)
        Dim s = Formy.IXREREN_Styki, sw = Formy.IXREREN_StyWyn, k = Formy.IXREREN_DL14
        s.Show()
        s.txtNazwaWkr.Text = "SD6" : s.txtNosLacz.Text = "2,5" : s.txtZakl.Text = Zaklad : s.txtAram.Text = "50"
        Dim Arkusz As String = Nothing, StylK As Integer = 0
        Dim h = Odpowiedz(sw, Sub()
                                  Arkusz = Plik("B2_St.wyd")
                                  sw.tbrExit.PerformClick()
                              End Sub)
        Dim hk = Odpowiedz(k, Sub()
                                  StylK = DL14StyL
                                  k.btnWroc.PerformClick()
                              End Sub)
        s.cmdOblicz.PerformClick()
        RemoveHandler sw.Load, h
        RemoveHandler k.Load, hk
        s.Close()
        Styl = StylK
        Return Arkusz
    End Function

    <Fact>
    Public Sub Styk_blachy_ciaglej_nad_podpora()
        Dim Styl As Integer
        Dim Arkusz = Styk(1, "400", Styl)
        Assert.Equal(0, TypSt)
        Assert.Contains(" = 3.00 kNm/m,  V", Arkusz)
        Assert.Contains(" = 3.75 kN/m", Arkusz)
        ' (3.00 / 0.05 + 3.75) / 2.5 = 25.5, so 26 in each row and 52 in all.
        Assert.Contains("na 1 m:  26", Arkusz)
        Assert.Contains("razem:  52", Arkusz)
    End Sub

    <Fact>
    Public Sub Styk_na_zaklad_i_zaklad_poza_przedzialem()
        Dim Styl As Integer
        Dim Arkusz = Styk(3, "400", Styl)
        Assert.Equal(1, TypSt)
        ' 3.00 / 0.4 + 3.75 = 11.25 and 3.00 / 0.4 = 7.50, over 2.5 kN: 5 and 3.
        Assert.Contains(" = 11.25 kN/m,  V", Arkusz)
        Assert.Contains(" = 7.50 kN/m", Arkusz)
        Assert.Contains("w rzędzie I  5", Arkusz)
        Assert.Contains("w rzędzie II  3", Arkusz)

        ' 8% to 12% of L = 4000 is 320 to 480 mm.
        Assert.Null(Styk(3, "300", Styl))
        Assert.Equal(9, Styl)
    End Sub

    <Fact>
    Public Sub Przycisk_EMF_pisze_tryb_2()
        Projekt(1, 4000, 1.5, 1.1, False, 1)
        TypSt = 0 : Nos_lacz = 2.5 : Zakl = 400 : A_ram = 50 : Ile_wkr = 26
        Using sw As New IXREREN_StyWyn()
            sw.Show()
            Dim Poprzednia = sw.PictureBox1.Image
            sw.tbrZapiszEMF.PerformClick()
            Assert.Equal("2", Plik("W_KK.txt").Split(","c)(0))
            Assert.NotSame(Poprzednia, sw.PictureBox1.Image)
        End Using
    End Sub
End Class

' The (6.27) M+N check IXREREN_F627typ, from the results window's button.
Public Class F627Testy
    Public Sub New()
        Przygotuj()
    End Sub

    <Fact>
    Public Sub M_plus_N_w_przesle_srodkowym_trzech_przesel()
        ' TR50 0.75 checked alone in the positive position, three spans of 4 m under 1.5 kN/m2.
        Projekt(2, 4000, 1.5, 1.1, True, 3, 1)
        Using w As New IXREREN_Wyniki()
            w.Show()
            Dim p = Formy.IXREREN_Pytanie3, f = Formy.IXREREN_F627typ
            Dim Wynik As String = Nothing
            Odpowiedz(p, Sub() p.cmdSrodkowe.PerformClick())
            Odpowiedz(f, Sub()
                             f.txtNEd.Text = "10"
                             f.cmdOblicz.PerformClick()
                             Wynik = f.lblWynik.Text
                             f.Close()
                         End Sub)
            w.tbr627.PerformClick()
            ' Middle span: M = qL²/40 = 0.60 against MRp = 3.55; N = 10 against Nc,Rd = 61.0.
            Assert.Equal(2, Nr_prze_edy1)
            Assert.Contains("= " & Format(10 / 61.0 + 0.6 / 3.55, "0.00") & " ≤ 1", Wynik)
        End Using
    End Sub
End Class
