' Builds a printable results sheet from module-level calculation results and writes it as records
' to Pla.wyd. It then runs the external W98_prt.exe and shows the $a1.emf picture that program is
' expected to leave in PictureBox1. Each rendering path (load, the two print buttons, the comment
' window, EMF save) follows the same order. It writes and closes W_KK.txt on file number 1,
' rebuilds Pla.wyd on the same number through Zapis_dla98BP2, waits for W98_prt.exe, then loads
' the picture. The W_KK.txt contents differ between paths only in the first field of the first
' line. Akty is advanced while Pla.wyd is written, and Load reuses its final value to size the
' picture and the scroll bar.
Imports System.IO
Public Class IXREREN_Wyniki
    ''' <summary>
    ''' Reused by every rendering handler to read $a1.emf. It is closed right after the picture has
    ''' been copied out of it, so no handle stays open between renders.
    ''' </summary>
    Private fs As FileStream

    ''' <summary>
    ''' Rewrites Pla.wyd from scratch on file number 1, so callers must have closed that number
    ''' first. Akty serves as a running offset that each printed row moves forward, usually by 4.5.
    ''' Which blocks appear depends on KodPrzes, Szuka, Ugie, Fire_yes, Dodaj_cwl and Jezyk. The
    ''' method also sets Nazwa_profilu and Grubot, which other code can read afterwards.
    ''' </summary>
    Private Sub Zapis_dla98BP2()
        Dim wiersz, naz_ob As String
        ' A local that starts at 0 on every call. It becomes 1 only when a profile name printed in
        ' this call contains "*", and that adds the closing Msgtxt(40) row.
        Dim DrukDod As Integer

        Dim Gwiazdka As Boolean

        'Pla.wyd:
        FileOpen(1, Application.StartupPath & "\Pla.wyd", OpenMode.Output)
        If Jezyk = 3 Then
            Print(1, "8,1" & vbNewLine)
        End If

        Glowka()


        Akty = 25
        ' Only KodPrzes 0 to 4 select a bitmap and its record. Any other value, for example 5,
        ' writes no picture block, and the other KodPrzes tests below also skip it.
        Select Case KodPrzes
            Case 0
                Print(1, "5,5.,22.0,38.5,12.9" & vbNewLine)
                Print(1, Application.StartupPath & "\1cmod.bmp" & vbNewLine)
            Case 1
                Print(1, "5,5.,22.0,70.7,12.9" & vbNewLine)
                Print(1, Application.StartupPath & "\2b.bmp" & vbNewLine)

            Case 2
                Print(1, "5,5.,22.0,103.2,12.9" & vbNewLine)
                Print(1, Application.StartupPath & "\3b.bmp" & vbNewLine)

            Case 3
                Print(1, "5,5.,22.0,70.0,12.9" & vbNewLine)
                Print(1, Application.StartupPath & "\4b.bmp" & vbNewLine)

            Case 4
                Print(1, "5,5.,22.0,103.0,12.9" & vbNewLine)
                Print(1, Application.StartupPath & "\5b.bmp" & vbNewLine)
        End Select
        If KodPrzes > 0 Then
            Print(1, "3,130.,35.,4,3.,5.,1.,0.,0,0,0,700,5" & vbNewLine)
            Print(1, "L" & vbNewLine)
            Print(1, "3,,@1,4,2.5,4,1.,0.,0,0,0,700,5" & vbNewLine)
            Print(1, "1" & vbNewLine)

            Print(1, "3,,@-1,4,3.,5.,1.,0.,0,0,0,700,5" & vbNewLine)
            Print(1, " = L" & vbNewLine)
            Print(1, "3,,@1,4,2.5,4,1.,0.,0,0,0,700,5" & vbNewLine)
            Print(1, "2" & vbNewLine)
        End If

        If KodPrzes = 2 Or KodPrzes = 4 Then

            Print(1, "3,,@-1,4,3.,5.,1.,0.,0,0,0,700,5" & vbNewLine)
            Print(1, " = L" & vbNewLine)
            Print(1, "3,,@1,4,2.5,4,1.,0.,0,0,0,700,5" & vbNewLine)
            Print(1, "3" & vbNewLine)
        End If


        Print(1, "3,5.,41.0,1,3.0,5.5,1.,0.,0,0,0,700,5" & vbNewLine)
        ' L is divided by 1000 before printing. For example, L = 6000 prints "L = 6.000 m".
        Print(1, "L = " & Format(L / 1000, "##0.000") & " m" & vbNewLine)

        Print(1, "3,5.,45.8,1,1.7,3.2,1.,0.,0,0,0,400,5" & vbNewLine)
        Print(1, Msgtxt(4) & Format(Obc_ob, "##0.00") & " kN/m" & vbNewLine)
        Wykladnik("2")
        ' The extra record repeats the 45.8 value of the row above instead of moving Akty, so the
        ' g_g text shares that row.
        If Dodaj_cwl = 1 Then
            Print(1, "3,,45.8,1,1.7,3.2,1.,0.,0,0,0,400,5" & vbNewLine)
            Print(1, Msgtxt(30) & " *" & Format(g_g, "#0.00") & vbNewLine)
        End If


        Print(1, "3,5.,50.6,1,1.7,3.2,1.,0.,0,0,0,400,5" & vbNewLine)
        Print(1, Msgtxt(5) & Format(Obc_ch, "##0.00") & " kN/m" & vbNewLine)
        Wykladnik("2")
        If Dodaj_cwl = 1 Then
            Print(1, "3,,50.6,1,1.7,3.2,1.,0.,0,0,0,400,5" & vbNewLine)
            Print(1, Msgtxt(30) & vbNewLine)
        End If

        Print(1, "3,5.,55.4,1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
        Select Case Pozytyw
            Case True
                Print(1, Msgtxt(6) & vbNewLine)
            Case False

                Print(1, Msgtxt(7) & vbNewLine)
        End Select
        ' Only Ugie 1, 2 and 3 add a number. Ugie = 2 gives " L/200", and any other value leaves
        ' the bare " L/".
        naz_ob = " L/"
        Select Case Ugie
            Case 1
                naz_ob = naz_ob & "150"
            Case 2
                naz_ob = naz_ob & "200"
            Case 3
                naz_ob = naz_ob & "300"

        End Select


        Akty = 64.4
        Print(1, "3,5.,59.9,1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
        Print(1, Msgtxt(8) & "  " & naz_ob & vbNewLine)

        ' The b row is printed only for KodPrzes 1 or 2.
        If KodPrzes = 1 Or KodPrzes = 2 Then
            Print(1, "3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
            Print(1, Msgtxt(9) & "  " & b & " mm" & vbNewLine)
            Akty = Akty + 4.5
        End If

        If Fire_yes = 1 Then
            Print(1, "3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
            ' FormatPercent multiplies by 100 and keeps one decimal. For example, Fire_lim = 0.85
            ' prints "85.0%", with separators that follow the current culture.
            Print(1, Msgtxt(22) & "  " & FormatPercent(Fire_lim, 1) & vbNewLine)
            Akty = Akty + 4.5

        End If

        ' An extra 2 is added before the heading row, and it comes on top of the 4.5 step after
        ' that row.
        Akty = Akty + 2
        Print(1, "3,5.," & NaszFor(Akty, "##0.0") & ",1,2.7,5.5,1.,0.,0,0,0,700,5" & vbNewLine)
        Print(1, Msgtxt(10) & vbNewLine)
        Akty = Akty + 4.5
        ' For Szuka = 3 the single profile's name and thickness come from Ident and tOK(1). The
        ' Select below then prints the two utilisation rows from index 1 as well.
        If Szuka = 3 Then
            'jeden profil
            Print(1, "3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
            Print(1, Msgtxt(23) & ":  " & Ident & "    t = " & Format(tOK(1), "0.00") & " mm" & vbNewLine)
            Gwiazdka = Ident.Contains("*")
            If Gwiazdka Then DrukDod = 1

            Akty = Akty + 4.5
            Nazwa_profilu = Ident
            Grubot = tOK(1)

        End If
        Select Case Szuka


            ' Whether the block is empty is judged on NazOK(1). Every printed value here is taken
            ' from entry ilekka.
            Case 1
                Akty = Akty + 4.5
                Print(1, "3,5.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                If NazOK(1) = "" Then
                    wiersz = Msgtxt(14)
                    Print(1, wiersz & vbNewLine)
                Else
                    wiersz = NazOK(ilekka) & "  t = " & Format(tOK(ilekka), "#0.00") & " mm"
                    Nazwa_profilu = NazOK(ilekka)
                    Gwiazdka = NazOK(ilekka).Contains("*")
                    If Gwiazdka Then DrukDod = 1

                    Grubot = tOK(ilekka)

                    wiersz = wiersz & "  G = " & Format(GOK(ilekka), "##0.000") & " kN/m"
                    Print(1, wiersz & vbNewLine)
                    Wykladnik("2")

                    'Moment zag Jmin
                    wiersz = " = " & Format(JminOK(ilekka), "#0.000") & " cm"
                    Print(1, "3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                    Print(1, "  J" & vbNewLine)
                    IndexL("ymin")
                    Print(1, "3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                    Print(1, wiersz & vbNewLine)
                    Wykladnik("4")

                    'Moment zag Jmax
                    wiersz = " = " & Format(JmaxOK(ilekka), "#0.000") & " cm"
                    Print(1, "3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                    Print(1, "/m  J" & vbNewLine)
                    IndexL("ymax")
                    Print(1, "3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                    Print(1, wiersz & vbNewLine)
                    Wykladnik("4")
                    wiersz = "/m"
                    ' Each suffix is added only for a positive value, so zero or negative bmax1
                    ' and DrukdodL1 add nothing.
                    If bmax1(ilekka) > 0 Then wiersz = wiersz & " (" & Msgtxt(20) & " b=" & Format(bmax1(ilekka), "###0") & " mm)"
                    If DrukdodL1(ilekka) > 0 Then wiersz = wiersz & " (" & Msgtxt(20) & " L=" & Format(DrukdodL1(ilekka), "####0") & " mm)"


                    Print(1, "3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                    Print(1, wiersz & vbNewLine)

                    'wykorzystanie nosnosci blachy

                    Akty = Akty + 4.5
                    Print(1, "3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                    Print(1, Msgtxt(17) & Msgtxt(18) & "   " & FormatPercent(WykorzW(ilekka), 1) & vbNewLine)
                    Akty = Akty + 4.5
                    Print(1, "3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                    Print(1, Msgtxt(17) & Msgtxt(19) & "   " & FormatPercent(WykorzU(ilekka), 1) & vbNewLine)



                End If
            Case 2

                Akty = Akty + 4.5
                ' nrOK = 0 prints only the Msgtxt(14) message. Otherwise a header row is printed,
                ' followed by one row per entry from 1 to nrOK.
                If nrOK = 0 Then
                    Print(1, "3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                    Print(1, Msgtxt(14) & vbNewLine)
                    Akty = Akty + 4.5


                Else
                    Print(1, "3,48.0," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                    Print(1, Msgtxt(15) & vbNewLine)

                    Akty = Akty + 4.5
                    ' The "8, 0" record comes before the unit header. For Jezyk = 3 the same "8,
                    ' 1" record that opened the file is written again after it.
                    Print(1, "8, 0" & vbNewLine)
                    Print(1, "3,50.0," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                    Print(1, " kN/m" & vbNewLine)
                    Wykladnik("2")
                    Print(1, "3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                    Print(1, "    cm" & vbNewLine)
                    Wykladnik("4")
                    Print(1, "3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                    Print(1, "/m      cm" & vbNewLine)
                    Wykladnik("4")
                    Print(1, "3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                    Print(1, "/m      " & vbNewLine)
                    If Jezyk = 3 Then Print(1, "8, 1" & vbNewLine)
                    Print(1, "3,,,1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                    Print(1, Msgtxt(16) & vbNewLine)

                    Akty = Akty + 4.5
                    ' Each table row steps Akty by 4.4 instead of 4.5, so a long list takes less
                    ' height. Ten rows add 44.
                    For i1 As Integer = 1 To nrOK
                        Print(1, "3,4.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5" & vbNewLine)
                        Print(1, NazOK(i1) & vbNewLine)
                        Gwiazdka = NazOK(i1).Contains("*")
                        If Gwiazdka Then DrukDod = 1


                        wiersz = "t = " & Format(tOK(i1), "#0.00") & " mm"
                        wiersz = wiersz & "   " & Format(GOK(i1), "#0.000")
                        ' Decimals shrink as the value grows. For example, 8.5 prints "8.500",
                        ' 45.2 prints "45.20" and 250 prints "250.0", which keeps the column width
                        ' about the same. JmaxOK below uses the same thresholds.
                        Select Case JminOK(i1)
                            Case Is < 10
                                wiersz = wiersz & "     " & Format(JminOK(i1), "###.000")
                            Case Is < 100
                                wiersz = wiersz & "     " & Format(JminOK(i1), "###.00")
                            Case Else
                                wiersz = wiersz & "     " & Format(JminOK(i1), "###.0")
                        End Select

                        Select Case JmaxOK(i1)
                            Case Is < 10
                                wiersz = wiersz & "     " & Format(JmaxOK(i1), "###.000")
                            Case Is < 100
                                wiersz = wiersz & "     " & Format(JmaxOK(i1), "###.00")

                            Case Else
                                wiersz = wiersz & "     " & Format(JmaxOK(i1), "###.0")
                        End Select

                        wiersz = wiersz & "         " & FormatPercent(WykorzW(i1), 1)
                        wiersz = wiersz & "            " & FormatPercent(WykorzU(i1), 1)


                        ' Unlike Szuka = 1, the b suffix is left out here when Liczba_przes is 1.
                        If bmax1(i1) > 0 And Liczba_przes <> 1 Then wiersz = wiersz & " (" & Msgtxt(20) & " b=" & Format(bmax1(i1), "###0") & " mm)"
                        If DrukdodL1(i1) > 0 Then wiersz = wiersz & " (" & Msgtxt(20) & " L=" & Format(DrukdodL1(i1), "####0") & " mm)"

                        Print(1, "3,31.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5" & vbNewLine)
                        Print(1, wiersz & vbNewLine)
                        Akty = Akty + 4.4

                    Next
                End If


            ' This block prints only the two utilisation rows, taking WykorzW and WykorzU from
            ' index 1.
            Case 3
                Akty = Akty + 4.5
                Print(1, "3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                Print(1, Msgtxt(17) & Msgtxt(18) & "   " & FormatPercent(WykorzW(1), 1) & vbNewLine)
                Akty = Akty + 4.5


                Print(1, "3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
                Print(1, Msgtxt(17) & Msgtxt(19) & "   " & FormatPercent(WykorzU(1), 1) & vbNewLine)
                Akty = Akty + 4.5

        End Select
        ' The extra note row is printed only when DrukDod was set by a name containing "*".
        If DrukDod = 1 Then
            Akty = Akty + 4.5
            Print(1, "3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5" & vbNewLine)
            Print(1, Msgtxt(40) & vbNewLine)

        End If
        Nozka()
        ' Pla.wyd is closed here so its buffered output reaches the disk before callers run
        ' W98_prt.exe, which reads it.
        FileClose(1)

    End Sub


    Private Sub tbrWroc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrWroc.Click
        Zapisz_cfg()
        ' FileClose with no arguments closes every file opened by FileOpen, including file number
        ' 1.
        FileClose()
        KoniecG = 1 'żeby wrócić do pierwszej formatki

        Me.Close()
        IXREREN_Dane.Show()
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Writes the job file, rebuilds Pla.wyd, renders, and reloads the preview. The first field of
    ''' the first W_KK.txt line is -1 here, which is the only difference from the other rendering
    ''' handlers.
    ''' </summary>
    Private Sub tbrDrukuj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrDrukuj.Click

        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "-1, 1.0, 0.5, 0.9", vbNewLine)
        Print(1, Application.StartupPath & "\Pla.wyd", vbNewLine)
        Print(1, Application.StartupPath & "\Pla1.wyd", vbNewLine)

        ' W_KK.txt must be closed before Zapis_dla98BP2 runs, because that method opens file
        ' number 1 again. FileOpen on a number that is still open raises an error.
        FileClose(1)
        Zapis_dla98BP2()



        ' Shell with Wait = True blocks this thread for up to 10000 ms while W98_prt.exe runs. If
        ' the program has not ended by then, the code goes on anyway.
        Shell("""" & Application.StartupPath & "\W98_prt.exe"" """ & Application.StartupPath & "\W_KK.txt""", AppWinStyle.Hide, True, 10000)
        fs = New FileStream(Application.StartupPath & "\$a1.emf", FileMode.Open, FileAccess.Read)
        ' Image.FromStream needs its stream to stay open for the image's lifetime. Copying into a
        ' new Bitmap frees the picture from the stream, so fs can be closed on the next line.
        Me.PictureBox1.Image = New Bitmap(Image.FromStream(fs))
        fs.Close()
    End Sub

    Private Sub tbrExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrExit.Click
        Zapisz_cfg()
        FileClose()
        KoniecG = 0 'żeby NIE wracać

        Me.Close()
    End Sub


    ''' <summary>
    ''' Same sequence as tbrDrukuj_Click, with 2 as the first field of the job line.
    ''' </summary>
    Private Sub tbrZapiszEMF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrZapiszEMF.Click

        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "2, 1.0, 0.5, 0.9", vbNewLine)
        Print(1, Application.StartupPath & "\Pla.wyd", vbNewLine)
        Print(1, Application.StartupPath & "\Pla1.wyd", vbNewLine)

        FileClose(1)
        Zapis_dla98BP2()


        Shell("""" & Application.StartupPath & "\W98_prt.exe"" """ & Application.StartupPath & "\W_KK.txt""", AppWinStyle.Hide, True, 10000)
        fs = New FileStream(Application.StartupPath & "\$a1.emf", FileMode.Open, FileAccess.Read)
        Me.PictureBox1.Image = New Bitmap(Image.FromStream(fs))
        fs.Close()
    End Sub

    Private Sub tbrKoment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrKoment.Click
        'okno z komentarzem
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "-2, 1.0, 0.5, 0.9", vbNewLine)
        Print(1, Application.StartupPath & "\Pla.wyd", vbNewLine)
        Print(1, Application.StartupPath & "\Pla1.wyd", vbNewLine)

        FileClose(1)


        ' The dialog is modal, so Pla.wyd is rebuilt and rendered only after it closes.
        IXREREN_Pla_Tytul.ShowDialog()

        Zapis_dla98BP2()
        Shell("""" & Application.StartupPath & "\W98_prt.exe"" """ & Application.StartupPath & "\W_KK.txt""", AppWinStyle.Hide, True, 10000)
        fs = New FileStream(Application.StartupPath & "\$a1.emf", FileMode.Open, FileAccess.Read)
        Me.PictureBox1.Image = New Bitmap(Image.FromStream(fs))
        fs.Close()
    End Sub

    ''' <summary>
    ''' Same sequence as tbrDrukuj_Click, with 1 as the first field of the job line.
    ''' </summary>
    Private Sub tbrDrukujw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrDrukujw.Click
        'wydruk na dowolnej drukarce
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "1, 1.0, 0.5, 0.9", vbNewLine)
        Print(1, Application.StartupPath & "\Pla.wyd", vbNewLine)
        Print(1, Application.StartupPath & "\Pla1.wyd", vbNewLine)

        FileClose(1)

        Zapis_dla98BP2()
        Shell("""" & Application.StartupPath & "\W98_prt.exe"" """ & Application.StartupPath & "\W_KK.txt""", AppWinStyle.Hide, True, 10000)
        fs = New FileStream(Application.StartupPath & "\$a1.emf", FileMode.Open, FileAccess.Read)
        Me.PictureBox1.Image = New Bitmap(Image.FromStream(fs))
        fs.Close()

    End Sub

    Private Sub IXREREN_Wyniki_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = If(Produkt = 0, "Blachprofil 2", "Impro")

        ' The joint button is enabled only when Szuka is not 2 and KodPrzes is not 0.
        If Szuka = 2 Then
            Me.tbrStyki.Enabled = False
        Else
            If KodPrzes = 0 Then
                Me.tbrStyki.Enabled = False
            Else
                Me.tbrStyki.Enabled = True
            End If
        End If
        'jeżeli idzie się po odcinku największym, tzn. głodno to nie pokazywamy 6.27
        If Szuka = 3 And KodPrzes <> 5 Then Me.tbr627.Enabled = True Else Me.tbr627.Enabled = False

        ' File number 1 is closed first so that the FileOpen below cannot fail on a number left
        ' open earlier.
        FileClose(1)
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "-2, 1.0, 0.5, 0.9", vbNewLine)
        Print(1, Application.StartupPath & "\Pla.wyd", vbNewLine)
        Print(1, Application.StartupPath & "\Pla1.wyd", vbNewLine)
        FileClose(1)
        Zapis_dla98BP2()
        ' Sized from Akty after Zapis_dla98BP2 has run, so the picture matches this sheet's
        ' length. For example, Akty = 120 gives (120 + 5) * 5 = 625 px.
        Me.PictureBox1.Height = (Akty + 5) * 5
        ' The scroll bar starts below the toolbar and stops 50 pixels short of the form's height.
        Me.VScrollBar1.Top = ToolStrip1.Height
        Me.VScrollBar1.Height = Me.Height - ToolStrip1.Height - 50
        ' Scrolling sets PictureBox1.Top to minus Value, so at Minimum the picture's top sits at
        ' the toolbar height. For example, a toolbar 25 high gives Top = 25.
        Me.VScrollBar1.Minimum = 0 - ToolStrip1.Height
        ' For example, a picture 625 high on a form 500 high gives 625 - 380 = 245. As usual for
        ' WinForms scroll bars, the largest value a user can reach is Maximum - LargeChange + 1.
        Me.VScrollBar1.Maximum = PictureBox1.Height - 0.76 * Me.Height
        Me.VScrollBar1.Left = PictureBox1.Width
        Clipboard.Clear()

        Shell("""" & Application.StartupPath & "\W98_prt.exe"" """ & Application.StartupPath & "\W_KK.txt""", AppWinStyle.Hide, True, 10000)
        fs = New FileStream(Application.StartupPath & "\$a1.emf", FileMode.Open, FileAccess.Read)
        Me.PictureBox1.Image = New Bitmap(Image.FromStream(fs))
        fs.Close()
    End Sub


    ''' <summary>
    ''' Moving the picture up by the scroll value makes PictureBox1 scroll in place under the fixed
    ''' form.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll


        Me.PictureBox1.Top = 0 - Me.VScrollBar1.Value
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub tbrStyki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrStyki.Click

        IXREREN_Styki.ShowDialog()

    End Sub
    Private Sub tbr627_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbr627.Click
        Dim msg As String = "", msg1 As String = ""
        Dim Baza As String = ""

        Select Case Jezyk
            Case 0
                msg = "Program nie wykonuje obliczeń dla tego profilu."
                msg1 = "Uwaga"
            Case 1
                msg = "Program does not perform calculations for this profil."
                msg1 = "Remark"
            Case 2
                msg = "Програм не делает вычислении для этого профнастила."
                msg1 = "Remark"
            Case 3
                msg = "Програм не делает вычислении для этого профнастила."
                msg1 = "Внимание"
            Case 4
                msg = "Program does not perform calculations for this profil."
                msg1 = "Vigdyaz"
            Case 5
                msg = "Program does not perform calculations for this profil."
                msg1 = "Pozor"
            Case 6
                msg = "Program does not perform calculations for this profil."
                msg1 = "Pozor"

        End Select
        ' The parameter file name comes from the selected sheet number. For example,
        ' Nr_wybr_blachy = 3 gives NrParam 12 and "BP2Par12.dan", and 0 gives 9 and "BP2Par9.dan".
        NrParam = 9 + Nr_wybr_blachy
        Baza = Application.StartupPath & "\Baza\"

        If System.IO.File.Exists(Baza & "Param\BP2Par" & Format(NrParam, "##") & ".dan") Then
            Select Case KodPrzes
                ' For KodPrzes 0, 1 and 3 the span is fixed to 1 without asking. Every other value
                ' asks through IXREREN_Pytanie3 first.
                Case 0, 1, 3
                    Nr_prze_edy1 = 1
                Case Else

                    IXREREN_Pytanie3.ShowDialog()

            End Select

            ' This dialog opens only when the parameter file exists. For KodPrzes values other
            ' than 0, 1 and 3 it opens after IXREREN_Pytanie3 has closed.
            IXREREN_F627typ.ShowDialog()
        Else


            ' 0 + 48 means an OK button with the exclamation icon. The message text and caption
            ' come from the Jezyk Select above, and any Jezyk outside 0 to 6 leaves both empty.
            MsgBox(msg, 0 + 48, msg1)
        End If


    End Sub


End Class
