''' <summary>
''' Holds program-wide state as public fields and the routines that read a decimal number regardless
''' of culture, interpolate table values, and write fixed header and footer blocks and configuration
''' files. Two output paths exist: the Print routines write through file number 1, and the _WL
''' routines write through the shared StreamWriter kan. Glowka and Glowka_WL each write their block
''' twice, close the first file, and leave the second open, so Nozka, Wykladnik and IndexL (file 1)
''' or Nozka_WL and IndexL_WL (kan) must run after them. Zapisz_cfg and Zapisz_Jezyk open file
''' number 1 themselves, so it must be closed before they are called.
''' </summary>
Module Glow_mod
    Public KoniecG, nrOK As Integer
    Public Msgtxt(40) As String
    Public MsgtxtBle(10) As String
    Public StalBla(36) As Integer
    Public b_poza(33) As Boolean
    Public StalW(4) As Integer
    Public Jezyk, Zad, Znalez, Produkt As Integer
    Public Nagl4, Nagl6, Nazwa, Wersja As String
    Public Pozytyw As Boolean
    Public WyjscieSng As Boolean
    Public Grubot As Single

    Public Tabugie(3, 31, 46), TabW(31, 46) As Single
    Public TabugieR(3, 31, 46), TabWR(31, 46) As Single
    Public Lk(46) As Single
    Public tk(12) As Single
    Public Nuc(2) As Single
    Public WspolCwla(4) As Single
    Public bmax(50) As Single
    Public kan As System.IO.StreamWriter

    ''' <summary>
    ''' Startup folder, typed as Object and joined with file names to build the kan output paths.
    ''' </summary>
    Public P1S As Object = Application.StartupPath
    Public L, b, Obc_ob, Obc_ch As Single
    Public Gwyb, Grub, g_g, Fire_lim, Akty As Single
    Public NrParam As Integer
    ''' <summary>
    ''' Degrees per radian; dividing an angle in degrees by it gives radians.
    ''' </summary>
    Public Const rad As Double = 57.2957795130823
    Public Nos_lacz, Muc, Quc As Single
    Public Ile_wkr, Ile_wkr2, Nr_prze_edy1 As Integer
    Public KodPrzes, Ugie As Integer
    Public Dodaj_cwl, Fire_yes, Szuka, Wybr_bl, A_ram, Wybr_tnr As Integer
    Public Firma, Ident As String
    Public WykorzWW, WykorzUU As Single
    Public DL14StyL, BP_SzerStyL As Integer
    Public Spraw_B, Spraw_Bost As Boolean
    Public TypSt, Zakl, Nr_wybr_blachy, Wybr_blacha, Ile_blach As Integer
    Public Nazwa_profilu, NazwaWkr, Nr_podp, Robident As String


    ''' <summary>
    ''' Converts text to Single whatever the decimal separator. On a type-mismatch error it returns
    ''' 0 and sets WyjscieSng False; any other error shows a message box and returns 0. WyjscieSng
    ''' is never set True here.
    ''' </summary>
    Public Function CzytajSng(ByVal Txt As String) As Single
        On Error GoTo L0
        Dim i As Integer
        Dim CoWywal As Integer
        Dim test As String
        ' Formatting 1.2 shows the current separator: with "." the second character is "." and
        ' CoWywal is 0, otherwise 1.
        test = Format(1.2, "#.#")
        If Mid(test, 2, 1) = "." Then CoWywal = 0 Else CoWywal = 1

        If Txt = "" Or test = " " Then
            CzytajSng = 0
            WyjscieSng = False
        Else
            ' Rewrites every separator to the current one before CSng, e.g. "2,5" becomes "2.5"
            ' when CoWywal is 0 and yields 2.5.
            For i = 1 To Len(Txt)
                Select Case CoWywal
                    Case 0
                        If Mid(Txt, i, 1) = "," Then Mid(Txt, i, 1) = "."
                    Case 1
                        If Mid(Txt, i, 1) = "." Then Mid(Txt, i, 1) = ","
                    Case Else
                End Select
            Next i
            Return CSng(Txt)
        End If

        Exit Function
L0:
        Select Case Err.Number
            Case 13
                CzytajSng = 0
                WyjscieSng = False
                Exit Function
            Case Else
        End Select
        MsgBox(test & " " & Format(Err(), ""), vbExclamation, "TORTATO")
    End Function
    ''' <summary>
    ''' Linear interpolation on b between table entries bk(Nr_bk) and bk(Nr_bk+1); those two entries
    ''' must differ. Example: entries 100 and 150, b = 125 give Procent 0.5, so Liczba1 = 2 and
    ''' Liczba2 = 4 return 3.
    ''' </summary>
    Public Function InterpoB(ByVal Liczba1, ByVal Liczba2, ByVal Nr_bk) As Single
        Dim Procent As Single
        Procent = (b - bk(Nr_bk)) / (bk(Nr_bk + 1) - bk(Nr_bk))
        InterpoB = Liczba1 + Procent * (Liczba2 - Liczba1)
    End Function
    ''' <summary>
    ''' Interpolates on L from a value given at length Lkatal, reaching Liczba2 when L = Lkatal -
    ''' 250. Example: Lkatal 3000, L 2900, values 10 and 20 give 10 + 100 * 10 / 250 = 14. With
    ''' Nr_lk = 1 it returns Liczba1 unchanged.
    ''' </summary>
    Public Function InterpoL(ByVal Liczba1, ByVal Liczba2, ByVal Lkatal, ByVal Nr_lk) As Single
        If Nr_lk = 1 Then
            InterpoL = Liczba1
        Else
            InterpoL = Liczba1 + (Lkatal - L) * (Liczba2 - Liczba1) / 250
        End If
    End Function
    Public Sub Glowka()
        Dim Czas As String
        ' Pass 1 writes and closes the first file; pass 2 writes the same lines to the second file
        ' and leaves file 1 open for the calls that follow.
        For i As Integer = 1 To 2
            FileClose(1)
            If i = 1 Then
                FileOpen(1, Application.StartupPath & "\Pla1.wyd", OpenMode.Output, )
            Else
                FileOpen(1, Application.StartupPath & "\Pla.wyd", OpenMode.Output, )
            End If
            Print(1, "14,178.,0.,0,1", vbCrLf)
            Print(1, "14,178.,0.,1,1", vbCrLf)
            Print(1, "14,178.,$0.,0,1", vbCrLf)
            Print(1, "14,178.,$-0.1,0", vbCrLf)
            Print(1, "14, 0.,0.,0", vbCrLf)

            Print(1, "14,177.,0.,1", vbCrLf)
            Print(1, "14,177.,17.,1", vbCrLf)
            Print(1, "14,0.,17.,1", vbCrLf)
            Print(1, "14,0.,0.,1", vbCrLf)

            Print(1, "14,143.,17.,0", vbCrLf)
            Print(1, "14,143.,0.,1", vbCrLf)

            ' Produkt 0 picks one image file and any other value picks the second; the line before
            ' each path differs only in its last number.
            If Produkt = 0 Then
                Print(1, "5,1.0,2.5,53.0,12.5", vbCrLf) : Print(1, Application.StartupPath & "\BP2logo.bmp", vbCrLf)
            Else
                Print(1, "5,1.0,2.5,53.0,12.4", vbCrLf) : Print(1, Application.StartupPath & "\BP2logo_i.bmp", vbCrLf)
            End If

            If Jezyk = 3 Then Print(1, "8,1", vbCrLf)


            Print(1, "3,55.,6.0,1,2.5,4.5,1.,0.0,0,0,0,700,5", vbCrLf)
            Print(1, Nagl4, vbCrLf)
            Print(1, "3,55.,12.,1,1.8,4.0,1.,0.0,0,0,0,700,5", vbCrLf)
            Print(1, Nagl6, vbCrLf)

            Print(1, "3,144.5,7.5,1,1.6,3.5,1.,0.,0,0,0,400,5", vbCrLf)
            ' Dropping the last three characters of TimeString removes the seconds, so the stamp
            ' shows hours and minutes.
            Czas = Mid(TimeString, 1, Len(TimeString) - 3)
            Print(1, Format(Now, "dd/MM/yy") & "   " & Czas & vbCrLf)

            Print(1, "3,145.,12.,1,1.5,3.2,1.,0.,0,0,0,400,5", vbCrLf)
            Print(1, Wersja & vbCrLf)
            If i = 1 Then FileClose(1)
        Next i
    End Sub
    Public Sub Glowka_WL()
        Dim Czas As String
        ' Same content as Glowka but written as Unicode text through kan; the second writer is
        ' left open and becomes the target of the later _WL calls.
        For i As Integer = 1 To 2
            If i = 1 Then
                kan = New System.IO.StreamWriter((P1S) & "\BP1.wyd", False, System.Text.Encoding.Unicode)
            Else
                kan = New System.IO.StreamWriter((P1S) & "\BP.wyd", False, System.Text.Encoding.Unicode)
            End If
            kan.WriteLine("14,178.,0.,0,1")
            kan.WriteLine("14,178.,0.,1,1")
            kan.WriteLine("14,178.,$0.,0,1")
            kan.WriteLine("14,178.,$-0.1,0")
            kan.WriteLine("14, 0.,0.,0")

            kan.WriteLine("14,177.,0.,1")
            kan.WriteLine("14,177.,17.,1")
            kan.WriteLine("14,0.,17.,1")
            kan.WriteLine("14,0.,0.,1")

            kan.WriteLine("14,143.,17.,0")
            kan.WriteLine("14,143.,0.,1")

            If Produkt = 0 Then
                kan.WriteLine("5,1.0,2.5,53.0,12.5") : kan.WriteLine(Application.StartupPath & "\BP2logo.bmp")
            Else
                kan.WriteLine("5,1.0,2.5,53.0,12.4") : kan.WriteLine(Application.StartupPath & "\BP2logo_i.bmp")
            End If

            If Jezyk = 3 Then kan.WriteLine("8,1")

            kan.WriteLine("3,55.,6.0,1,2.5,4.5,1.,0.0,0,0,0,700,5")
            kan.WriteLine(Nagl4)
            kan.WriteLine("3,55.,12.,1,1.8,4.0,1.,0.0,0,0,0,700,5")
            kan.WriteLine(Nagl6)

            kan.WriteLine("3,144.5,7.5,1,1.6,3.5,1.,0.,0,0,0,400,5")
            Czas = Mid(TimeString, 1, Len(TimeString) - 3)
            kan.WriteLine(Format(Now, "dd/MM/yy") & "   " & Czas)

            kan.WriteLine("3,145.,12.,1,1.5,3.2,1.,0.,0,0,0,400,5")
            kan.WriteLine(Wersja)
            If i = 1 Then kan.Close()
        Next i
    End Sub
    ''' <summary>
    ''' Moves Akty down by 8 and writes lines whose positions are offsets from it, Akty - 4, Akty +
    ''' 2 and Akty + 12. Example: Akty 100 becomes 108, giving 104, 110 and 120.
    ''' </summary>
    Public Sub Nozka()
        Akty = Akty + 8
        Print(1, "3,5.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5" & vbCrLf)
        Print(1, Msgtxt(21) & vbCrLf)
        Print(1, "1,2.," & NaszFor(Akty - 4, "###0.0") & ",0,1" & vbCrLf)
        Print(1, "1,171.," & NaszFor(Akty - 4, "###0.0") & ",1,1" & vbCrLf)
        Print(1, "1,171.," & NaszFor(Akty + 2, "###0.0") & ",1,1" & vbCrLf)
        Print(1, "1,2.," & NaszFor(Akty + 2, "###0.0") & ",1,1" & vbCrLf)
        Print(1, "1,2.," & NaszFor(Akty - 4, "###0.0") & ",1,1" & vbCrLf)
        Print(1, "3,10.," & NaszFor(Akty + 12, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5" & vbCrLf)
        Print(1, " " & vbCrLf)
    End Sub
    Public Sub Nozka_WL()
        Akty = Akty + 8
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(21))
        kan.WriteLine("1,2.," & NaszFor(Akty - 4, "###0.0") & ",0,1")
        kan.WriteLine("1,171.," & NaszFor(Akty - 4, "###0.0") & ",1,1")
        kan.WriteLine("1,171.," & NaszFor(Akty + 2, "###0.0") & ",1,1")
        kan.WriteLine("1,2.," & NaszFor(Akty + 2, "###0.0") & ",1,1")
        kan.WriteLine("1,2.," & NaszFor(Akty - 4, "###0.0") & ",1,1")
        kan.WriteLine("3,10.," & NaszFor(Akty + 12, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(" ")
    End Sub
    ''' <summary>
    ''' Reads and throws away Ile_rek lines from file 1; a count of 0 or less reads nothing, and
    ''' reading past the end of the file raises an error.
    ''' </summary>
    Public Sub Przewin(ByVal Ile_rek)
        For ll As Object = 1 To Ile_rek
            LineInput(1)
        Next ll
    End Sub
    ''' <summary>
    ''' Sets Kontynuacja to False when L times a factor chosen by KodPrzes exceeds 14. Example:
    ''' KodPrzes 1 and L 8000 give 0.002 * 8000 = 16, so False. Largest allowed L is 14000, 7000,
    ''' about 4667, about 12727 and about 11667 for codes 0 to 4.
    ''' </summary>
    Public Sub Sprawdz_dlug()
        Dim Pom_do_maxL As Single
        Kontynuacja = True
        Select Case KodPrzes
            Case 0
                Pom_do_maxL = 0.001
            Case 1
                Pom_do_maxL = 0.002
            Case 2
                Pom_do_maxL = 0.003
            Case 3
                Pom_do_maxL = 0.0011
            Case 4
                Pom_do_maxL = 0.0012
        End Select
        If Pom_do_maxL * L > 14 Then Kontynuacja = False
    End Sub
    ''' <summary>
    ''' Writes the text between two settings lines whose @ offsets have opposite signs, then a blank
    ''' line; IndexL and IndexL_WL use the reverse order of signs.
    ''' </summary>
    Public Sub Wykladnik(ByVal Litery)
        Print(1, "3,,@-1.,1,1.37,2.6,1.,0.,0,0,0,400,5" & vbCrLf)
        Print(1, Litery & vbCrLf)
        Print(1, "3,,@1.,1,0.5,2.6,1.,0.,0,0,0,400,5" & vbCrLf)
        Print(1, " " & vbCrLf)
    End Sub
    Public Sub IndexL_WL(ByVal Litera As String)
        kan.WriteLine("3,,@1.,1,1.37,2.6,1.,0.,0,0,0,400,5")
        kan.WriteLine(Litera)
        kan.WriteLine("3,,@-1.,1,0.5,2.6,1.,0.,0,0,0,400,5")
        kan.WriteLine(" ")
    End Sub
    Public Sub IndexL(ByVal Litera As String)
        Print(1, "3,,@1.,1,1.37,2.6,1.,0.,0,0,0,400,5" & vbCrLf)
        Print(1, Litera & vbCrLf)
        Print(1, "3,,@-1.,1,0.5,2.6,1.,0.,0,0,0,400,5" & vbCrLf)
        Print(1, " " & vbCrLf)
    End Sub
    ''' <summary>
    ''' Writes each setting followed by its label, one pair per line, in a fixed order that any
    ''' reader of this file must follow.
    ''' </summary>
    Public Sub Zapisz_cfg()
        Dim Pos As Integer
        Dim Pos_ob As String

        FileOpen(1, Application.StartupPath & "\BP2B.cfg", OpenMode.Output, )

        Print(1, KodPrzes)
        Print(1, "  KodPrzes" & vbCrLf)

        Print(1, L)
        Print(1, "  Rozp_L" & vbCrLf)
        Print(1, b)
        Print(1, "  szerB" & vbCrLf)
        Print(1, Obc_ob)
        Print(1, "  Obc_obl" & vbCrLf)
        Print(1, Obc_ch)
        Print(1, "  Obc_char" & vbCrLf)
        Print(1, Ugie)
        Print(1, "  Ugie" & vbCrLf)
        ' Pozytyw is stored as 0 when True and 1 when False.
        If Pozytyw = True Then Pos = 0 : Pos_ob = "  Pozytyw" Else Pos = 1 : Pos_ob = "  Negatyw"
        Print(1, Pos)
        Print(1, Pos_ob & vbCrLf)
        Print(1, Nagl4 & vbCrLf)
        Print(1, Nagl6 & vbCrLf)

        Print(1, Dodaj_cwl)
        Print(1, "  Dodaj_cwl" & vbCrLf)

        Print(1, g_g)
        Print(1, "  g_g" & vbCrLf)
        Print(1, Fire_yes)
        Print(1, "  Fire_yes" & vbCrLf)
        ' Fire_lim is stored multiplied by 100, so 0.25 is saved as 25.
        Print(1, 100 * Fire_lim)
        Print(1, "  Fire_lim" & vbCrLf)
        Print(1, StalW(1))
        Print(1, "  S250" & vbCrLf)
        Print(1, StalW(2))
        Print(1, "  S280" & vbCrLf)
        Print(1, StalW(3))
        Print(1, "  S320" & vbCrLf)
        Print(1, StalW(4))
        Print(1, "  S350" & vbCrLf)
        Print(1, Wybr_blacha)
        Print(1, "  Wybr_blacha" & vbCrLf)
        Print(1, Wybr_tnr)
        Print(1, "  Wybr_tnr" & vbCrLf)

        FileClose(1)

    End Sub
    ''' <summary>
    ''' Writes the same three values to the main folder and to the Modul2 subfolder; the two files
    ''' differ only in the spaces before the labels.
    ''' </summary>
    Public Sub Zapisz_Jezyk()
        FileOpen(1, Application.StartupPath & "\B2Main.cfg", OpenMode.Output, )
        Print(1, Format(Jezyk, "#0") & "    Jezyk" & vbCrLf)
        Print(1, Format(Zad, "#0") & "    Zadanie" & vbCrLf)
        Print(1, Format(Produkt, "#0") & "    Produkt" & vbCrLf)
        FileClose(1)

        FileOpen(1, Application.StartupPath & "\Modul2\B2Main.cfg", OpenMode.Output, )
        Print(1, Format(Jezyk, "#0") & "   Jezyk" & vbCrLf)
        Print(1, Format(Zad, "#0") & "     Zadanie" & vbCrLf)
        Print(1, Format(Produkt, "#0") & "    Produkt" & vbCrLf)
        FileClose(1)
    End Sub

End Module
