' The results window IXREREN_Wyniki: its sheet, the print stand-in's page and its buttons.
Public Class WynikiTesty
    Public Sub New()
        Przygotuj()
    End Sub

    ''' <summary>
    ''' The first comma-separated field of W_KK.txt is the mode that the results window hands to
    ''' W98_prt.exe.
    ''' </summary>
    Private Function PierwszePole() As String
        Return Plik("W_KK.txt").Split(","c)(0)
    End Function

    <Fact>
    Public Sub Load_pisze_arkusz_z_wynikow_projektu_i_pokazuje_strone()
        ' Projekt sets the same shared values that Oblicz sets and runs Wymiaruj, so the window
        ' has results without the input form.
        Projekt(1, 3000, 1.5, 1.1, False, 1)
        ' The image is deleted first, so finding it again proves that the print program ran during
        ' Load.
        Usun("$a1.emf")
        Using w As New IXREREN_Wyniki()
            w.Show()
            ' Load writes mode -2, while the buttons below write -1, 1 and 2.
            Assert.Equal("-2", PierwszePole())
            Dim Arkusz As String = Plik("Pla.wyd")
            Assert.Contains("TR50  t = 0.75 mm  G = 0.075 kN/m", Arkusz)
            ' Support: M = qL²/8 = 1.69 against MRp = 3.55 with V = 5qL/8 = 2.81 against VR = 38.
            Assert.Contains("Wykorzystanie nośności   48.1%", Arkusz)
            ' The page that the stand-in drew, 180 units at 5 pixels each.
            Assert.True(File.Exists(Path.Combine(Application.StartupPath, "$a1.emf")))
            ' The page is 180 units at 5 pixels each, which gives 900 pixels, and it is loaded
            ' into PictureBox1.
            Assert.Equal(900, w.PictureBox1.Image.Width)
        End Using
    End Sub

    <Fact>
    Public Sub Przyciski_drukowania_pisza_tryb_i_wczytuja_strone_na_nowo()
        ' Scheme 0 is a single span.
        Projekt(0, 3000, 1.5, 1.1, True, 2)
        Using w As New IXREREN_Wyniki()
            w.Show()
            ' Each button writes its own mode, runs the print program again and reloads the page;
            ' deleting the image first makes a new file prove a new run.
            For Each p In {New With {.Przycisk = w.tbrDrukuj, .Tryb = "-1"}, New With {.Przycisk = w.tbrDrukujw, .Tryb = "1"}, New With {.Przycisk = w.tbrZapiszEMF, .Tryb = "2"}}
                Dim Poprzednia = w.PictureBox1.Image
                Usun("$a1.emf")
                p.Przycisk.PerformClick()
                Assert.Equal(p.Tryb, PierwszePole())
                Assert.True(File.Exists(Path.Combine(Application.StartupPath, "$a1.emf")))
                ' A different Image object shows that the page was read again, not kept.
                Assert.NotSame(Poprzednia, w.PictureBox1.Image)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Naglowki_z_okna_trafiaja_na_arkusz()
        Projekt(1, 3000, 1.5, 1.1, False, 2)
        Using w As New IXREREN_Wyniki()
            w.Show()
            ' tbrKoment shows this default instance modally, so the answer is queued before the
            ' click.
            Dim t = Formy.IXREREN_Pla_Tytul
            Odpowiedz(t, Sub()
                             t.txtNagl4.Text = "Hala magazynowa"
                             t.txtNagl6.Text = "Dach, strefa B"
                             t.cmdOK.PerformClick()
                         End Sub)
            ' After OK the sheet Pla.wyd is written again and carries both header lines.
            w.tbrKoment.PerformClick()
            Assert.Contains("Hala magazynowa", Plik("Pla.wyd"))
            Assert.Contains("Dach, strefa B", Plik("Pla.wyd"))
        End Using
    End Sub

    <Fact>
    Public Sub Powrot_i_Koniec_zapisuja_BP2B_cfg()
        Projekt(1, 3000, 1.5, 1.1, False, 2)
        ' A new instance is used rather than the default one, so the default input form can be
        ' checked separately.
        Dim w As New IXREREN_Wyniki()
        w.Show()
        ' Deleting the file makes its presence afterwards prove that the button wrote it.
        Usun("BP2B.cfg")
        ' Back sets KoniecG to 1, writes BP2B.cfg and shows the input form again, which the test
        ' then closes.
        w.tbrWroc.PerformClick()
        Assert.Equal(1, KoniecG)
        Assert.StartsWith(" 1", Plik("BP2B.cfg"))
        Assert.True(Formy.IXREREN_Dane.Visible)
        Formy.IXREREN_Dane.Close()

        w = New IXREREN_Wyniki()
        w.Show()
        Usun("BP2B.cfg")
        ' Exit sets KoniecG to 0 and also writes BP2B.cfg, including its KodPrzes entry.
        w.tbrExit.PerformClick()
        Assert.Equal(0, KoniecG)
        Assert.Contains("KodPrzes", Plik("BP2B.cfg"))
    End Sub
End Class

' The message dialog and the files that the modules write and read.
Public Class DialogIPlikiTesty
    Public Sub New()
        Przygotuj()
    End Sub

    <Fact>
    Public Sub Komunikat_ustawia_Kontynuacja_dla_Dalej_i_Wroc()
        ' Style 1 is the length-check message from Oblicz; Dalej sets Kontynuacja to True and Wroc
        ' sets it to False.
        Dim d = Formy.IXREREN_DL14
        DL14StyL = 1
        Kontynuacja = False
        Odpowiedz(d, Sub() d.cmdDalej_0.PerformClick())
        d.ShowDialog()
        Assert.True(Kontynuacja)
        Odpowiedz(d, Sub() d.btnWroc.PerformClick())
        d.ShowDialog()
        Assert.False(Kontynuacja)
    End Sub

    <Fact>
    Public Sub Komunikat_4_i_5_nie_dopisuje_szerokosci_drugi_raz()
        Dim d = Formy.IXREREN_DL14
        bk(1) = 80 : bk(2) = 200 : IXREREN_Kas_Rama.Ile_b = 2
        For Each p In {New With {.Styl = 4, .Tekst = MsgtxtBle(4) & "80mm"}, New With {.Styl = 5, .Tekst = MsgtxtBle(5) & "200mm"}}
            DL14StyL = p.Styl
            ' Each style is shown twice to check that the second showing does not append the width
            ' again.
            For i As Integer = 1 To 2
                Dim Etykieta As String = Nothing
                Odpowiedz(d, Sub()
                                 Etykieta = d.Label1.Text
                                 d.btnWroc.PerformClick()
                             End Sub)
                d.ShowDialog()
                Assert.Equal(p.Tekst, Etykieta)
            Next
        Next
    End Sub

    <Fact>
    Public Sub ZapiszK_cfg_i_Czytaj_cfg_daja_te_same_wartosci()
        Jezyk = 1 : Zapisz_Jezyk()
        ' Liczba_przes is not set here, yet it comes back as 3, the span count of Schema 4.
        Schema = 4 : L = 4250 : b = 120 : Obc_ob = 2.35 : Obc_ch = 1.7 : Ugie = 3 : TypWym = 3 : Nr_t = 5
        Nagl4 = "Obiekt: hala" : Nagl6 = "Dach" : Fire_yes = 1 : Fire_lim = 0.75
        LSt(1) = 4250 : LSt(2) = 4250 : LSt(3) = 4250
        ZapiszK_cfg()
        ' Every value is cleared so that what is asserted below can only come from the file.
        Schema = 0 : L = 0 : b = 0 : Obc_ob = 0 : Obc_ch = 0 : Ugie = 0 : TypWym = 0 : Nr_t = 0
        Nagl4 = "" : Nagl6 = "" : Fire_yes = 0 : Fire_lim = 0 : LSt(2) = 0 : Jezyk = 0
        Czytaj_cfg()
        Dim Odczyt As Single() = {Jezyk, Schema, Liczba_przes, L, b, Obc_ob, Obc_ch, Ugie, TypWym, Nr_t, Fire_yes, Fire_lim}
        Assert.Equal({1, 4, 3, 4250, 120, 2.35F, 1.7F, 3, 3, 5, 1, 0.75F}, Odczyt)
        Assert.Equal({"Obiekt: hala", "Dach"}, {Nagl4, Nagl6})
        ' Only LSt(2) was cleared, so 4250 there shows that span lengths are read back too.
        Assert.Equal(4250, LSt(2))
        Jezyk = 0 : Zapisz_Jezyk()
    End Sub

    <Fact>
    Public Sub Zapisz_Jezyk_pisze_oba_pliki_B2Main()
        Jezyk = 1
        Zapisz_Jezyk()
        ' The two files differ in spacing: four spaces in the main folder and three in Modul2.
        Assert.StartsWith("1    Jezyk", Plik("B2Main.cfg"))
        Assert.StartsWith("1   Jezyk", Plik("Modul2\B2Main.cfg"))
        Jezyk = 0
        Zapisz_Jezyk()
    End Sub
End Class
