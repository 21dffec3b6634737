' Builds a two-page print description of a result sheet, has an external program render it, and
' shows the rendered picture in the form. Load and each toolbar handler first write W_KK.txt, a
' control file with a mode line and the two .wyd paths. They then call Zapis_dla98BP2Sty, which
' has GlowkaWL write the same header into both .wyd files, appends the body and NozkaWL's footer
' to B2_St.wyd, and closes it. Next, W98_prt.exe runs on the control file and $a2.emf is loaded
' into PictureBox1. MsgtxtSty must be filled by Load before any page is built; ka1 and the
' module-level Akty carry the open writer and the current vertical position between the helpers.
Option Explicit On

Imports IXREREN.IXREREN_Kas_Module
Imports IXREREN.Glow_mod
Imports System.IO

Public Class IXREREN_StyWyn
    Dim fs As FileStream
    ''' <summary>
    ''' Writer shared by GlowkaWL, Zapis_dla98BP2Sty and NozkaWL; after GlowkaWL returns it is still
    ''' open on B2_St.wyd.
    ''' </summary>
    Public ka1 As StreamWriter
    ''' <summary>
    ''' Only indexes 1 to 11 are used, filled in Load from the language file.
    ''' </summary>
    Public MsgtxtSty(12) As Object
    ''' <summary>
    ''' Writes an identical header into B2_St1.wyd and B2_St.wyd. The first file is closed right
    ''' after its header, and the second is left open in ka1 for the caller to append to.
    ''' </summary>
    Sub GlowkaWL()
        Dim i As Integer
        Dim Czas As String
        ' The order matters: B2_St.wyd is written last, so ka1 is still open on it when the loop
        ' ends.
        For i = 1 To 2
            If (i = 1) Then
                ka1 = New StreamWriter(Application.StartupPath + "\B2_St1.wyd", False, System.Text.Encoding.Unicode)
            Else
                ka1 = New StreamWriter(Application.StartupPath + "\B2_St.wyd", False, System.Text.Encoding.Unicode)
            End If
            ' Records starting with 3 are each followed by a text line, and those starting with 5
            ' by an image path, as the pairs below show.
            ka1.WriteLine("14,178.,0.,0,1") 'tlo
            ka1.WriteLine("14,178.,0.,1,1")
            ka1.WriteLine("14,178.,$0.,0,1") 'gruba ramka
            ka1.WriteLine("14,178.,$-0.1,0") 'gruba ramka
            ka1.WriteLine("14, 0.,0.,0") 'logo lewy gorny rog
            ka1.WriteLine("14,177.,0.,1")
            ka1.WriteLine("14,177.,17.,1")
            ka1.WriteLine("14,0.,17.,1")
            ka1.WriteLine("14,0.,0.,1")
            ka1.WriteLine("14,143.,17.,0")
            ka1.WriteLine("14,143.,0.,1")
            ka1.WriteLine("5,1.0,2.0,53.0,12.0")
            ka1.WriteLine(Application.StartupPath + "\BP2logo.bmp")
            ka1.WriteLine("3,55.,6.0,1,2.5,4.5,1.,0.0,0,0,0,700,5")
            ka1.WriteLine(Nagl4)
            ka1.WriteLine("3,55.,12.,1,1.8,4.0,1.,0.0,0,0,0,700,5")
            ka1.WriteLine(Nagl6)
            ka1.WriteLine("3,144.5,7.5,1,1.6,3.5,1.,0.,0,0,0,400,5")
            ' Drops the last three characters of TimeString, so "14:05:37" becomes "14:05".
            Czas = Mid(TimeString, 1, Len(TimeString) - 3)
            ka1.WriteLine(Format(Now, "dd/MM/yy") & "   " & Czas)
            If (Jezyk = 3) Then
                ka1.WriteLine("8,1")      'dla Ruskiego
            End If
            ka1.WriteLine("3,145.,12.,1,1.5,3.2,1.,0.,0,0,0,400,5")
            ka1.WriteLine(Wersja)
            ' Only the first pass closes; the second writer stays open.
            If (i = 1) Then
                ka1.Close()
            End If
        Next

    End Sub


    Sub IndexLWL(ByVal kan As Object, ByVal Litery As Object)
        kan.WriteLine("3,,@1.,1,1.37,2.6,1.,0.,0,0,0,400,5")
        kan.WriteLine(Litery)
        kan.WriteLine("3,,@-1.,1,0.5,2.6,1.,0.,0,0,0,400,5")
        kan.WriteLine(" ")

    End Sub
    ''' <summary>
    ''' Advances Akty by 8, prints Msgtxt(21), and draws a closed box from y=Akty-4 to Akty+2
    ''' between x=2 and x=176, starting with a 0 flag and then four 1 flags. Example: Akty 73.8
    ''' becomes 81.8, the text goes at 81.8, the box spans 77.8 to 83.8, and a blank record goes at
    ''' 93.8.
    ''' </summary>
    Sub NozkaWL()  'wspolna część do nozki
        Akty = Akty + 8   'zmiana w wydruku
        ka1.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5")
        ka1.WriteLine(Msgtxt(21))
        ka1.WriteLine("1,2.," & NaszFor(Akty - 4, "###0.0") & ",0,1")
        ka1.WriteLine("1,176.," & NaszFor(Akty - 4, "###0.0") & ",1,1")
        ka1.WriteLine("1,176.," & NaszFor(Akty + 2, "###0.0") & ",1,1")
        ka1.WriteLine("1,2.," & NaszFor(Akty + 2, "###0.0") & ",1,1")
        ka1.WriteLine("1,2.," & NaszFor(Akty - 4, "###0.0") & ",1,1")
        ka1.WriteLine("3,10.," & NaszFor(Akty + 12, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5")
        ka1.WriteLine(" ")
    End Sub

    Private Sub IXREREN_StyWyn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim Plik As String = ""
        Kontynuacja = True
        ' The first value of the control file's mode line is the only thing that differs between
        ' Load (-20) and the toolbar handlers (-1, 1, 2).
        FileOpen(1, Application.StartupPath + "\W_KK.txt", OpenMode.Output) '1
        Print(1, "-20, 1.0, 0.5, 0.9", vbCrLf)
        Print(1, Application.StartupPath + "\B2_St.wyd", vbCrLf)
        Print(1, Application.StartupPath + "\B2_St1.wyd", vbCrLf)
        FileClose(1) '1

        ' Uses Akty as it stands before this Load rebuilds the page. For example, Akty=100 gives a
        ' height of 525.
        PictureBox1.Height = (Akty + 5) * 5 '3mm >pix
        VScrollBar1.Top = ToolStrip1.Height
        VScrollBar1.Height = Me.Height - ToolStrip1.Height - 50
        VScrollBar1.Minimum = -ToolStrip1.Height
        ' The scroll range is the picture height minus 76 percent of the form height.
        VScrollBar1.Maximum = PictureBox1.Height - 0.76 * Me.Height
        VScrollBar1.Left = PictureBox1.Width

        ' Jezyk 0 to 6 selects the language file of sheet texts.
        Select Case Jezyk
            Case 0
                Plik = Application.StartupPath + "\B2_StPL.txt"
            Case 1
                Plik = Application.StartupPath + "\B2_StGB.txt"
            Case 2
                Plik = Application.StartupPath + "\B2_StRO.txt"
            Case 3
                Plik = Application.StartupPath + "\B2_StRU.txt"
            Case 4
                Plik = Application.StartupPath + "\B2_StHU.txt"
            Case 5
                Plik = Application.StartupPath + "\B2_StCZ.txt"
            Case 6
                Plik = Application.StartupPath + "\B2_StSK.txt"
        End Select
        Dim Linie() As String
        Linie = System.IO.File.ReadAllLines(Plik)
        ' Squeezes out blank lines in place, with i counting the kept ones. Lines "A", "", "B"
        ' become "A", "B" at indexes 0 and 1, so the first 11 nonblank lines land in MsgtxtSty(1)
        ' to MsgtxtSty(11).
        i = 0
        For w = 0 To Linie.Length - 1
            If Linie(w).Trim().Length > 0 Then
                Linie(i) = Linie(w)
                i += 1
            End If
        Next
        For j = 1 To 11
            MsgtxtSty(j) = Linie(j - 1)
        Next
        Zapis_dla98BP2Sty()
        ' Waits up to 10000 ms for W98_prt.exe to process W_KK.txt before $a2.emf is read.
        Shell("""" + Application.StartupPath + "\W98_prt.exe"" """ + Application.StartupPath + "\W_KK.txt" + """", vbHide, True, 10000)
        fs = New FileStream(Application.StartupPath & "\$a2.emf", FileMode.Open, FileAccess.Read)
        ' A GDI+ image needs its source stream to stay open, so it is copied into a new Bitmap
        ' before fs is closed.
        PictureBox1.Image = New Bitmap(Bitmap.FromStream(fs))
        fs.Close()
    End Sub
    Private Sub tbrWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrWroc.Click
        ' Closes with Kontynuacja True, whereas tbrExit sets it False before closing.
        Kontynuacja = True
        Me.Close()
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Builds the page body into B2_St.wyd. Akty restarts at 25 on each call and grows by 4.8 per
    ''' text line, with one jump of 20 to leave room for the cross-section image.
    ''' </summary>
    Private Sub Zapis_dla98BP2Sty()
        Dim Nazwapliku As String = ""
        GlowkaWL()
        Akty = 25
        ' TypSt 0 or 1 selects both the title text here and the body layout below.
        Select Case TypSt
            Case 0
                Nazwapliku = MsgtxtSty(1)
            Case 1
                Nazwapliku = MsgtxtSty(10)
        End Select

        ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,2.7,5.5,1.,0.,0,0,0,700,5")
        ka1.WriteLine(Nazwapliku & " " & Nr_podp)
        ' Akty goes from 25 to 29.8 here and to 49.8 after the image, which sits at a fixed
        ' position that does not depend on Akty.
        Akty = Akty + 4.8
        ' Nazwapliku is reused, now holding the bitmap name chosen by KodPrzes 1 to 4.
        Select Case KodPrzes
            Case 1
                Nazwapliku = "\2b.bmp"
            Case 2
                Nazwapliku = "\3b.bmp"
            Case 3
                Nazwapliku = "\4b.bmp"
            Case 4
                Nazwapliku = "\5b.bmp"
        End Select
        ka1.WriteLine("5,5.,31., 71.,13.")
        ka1.WriteLine(Application.StartupPath + Nazwapliku)
        Akty = Akty + 20
        ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
        ka1.WriteLine(Nazwa_profilu & "   t = " & Format(Grubot, "##0.00") & " mm")
        Akty = Akty + 4.8
        ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
        ka1.WriteLine((MsgtxtSty(2)) & "  " & NazwaWkr)
        Akty = Akty + 4.8
        ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
        ka1.WriteLine((MsgtxtSty(3)) & "  " & Format(Nos_lacz, "##0.00") & " kN")
        Akty = Akty + 4.8
        ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
        ka1.WriteLine((MsgtxtSty(9)) & "  " & Zakl & " mm")
        Akty = Akty + 4.8
        ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
        ka1.WriteLine((MsgtxtSty(4)) & "  " & Format(A_ram, "###0") & " mm")
        Akty = Akty + 4.8
        ' By this point Akty is 73.8, after five lines at 49.8, 54.6, 59.4, 64.2 and 69.0.
        Select Case TypSt
            Case 0
                ' The next records leave the x field empty and print at the same Akty, so the
                ' moment, a subscript, the shear and another subscript form one printed line.
                ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(MsgtxtSty(5) & " M")
                IndexLWL(ka1, "Ed")
                ka1.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(" = " & Format(Muc, "###0.00") & " kNm/m,  V")
                IndexLWL(ka1, "Ed")
                ka1.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(" = " & Format(Quc, "###0.00") & " kN/m")
                ' Case 0 does not advance Akty after its last line, so NozkaWL starts from 83.4;
                ' case 1 advances once more and starts from 88.2.
                Akty = Akty + 4.8
                ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine((MsgtxtSty(6)) & "  " & Ile_wkr)
                Akty = Akty + 4.8
                ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ' An empty format string gives the default text of 2*Ile_wkr.
                ka1.WriteLine((MsgtxtSty(7)) & "  " & Format((2 * Ile_wkr), "") & "  " & MsgtxtSty(8))
                Nazwapliku = Application.StartupPath + "\IXREREN_Ucgl0.bmp"
            Case 1
                ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(MsgtxtSty(5) & " V")
                ' Here the subscripts distinguish two values, Nuc(1) and Nuc(2), on one line.
                IndexLWL(ka1, "I,Ed")
                ka1.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(" = " & Format(Nuc(1), "###0.00") & " kN/m,  V")
                IndexLWL(ka1, "II,Ed")
                ka1.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(" = " & Format(Nuc(2), "###0.00") & " kN/m")
                Akty = Akty + 4.8
                ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine((MsgtxtSty(11)) & " I  " & Ile_wkr)
                Akty = Akty + 4.8
                ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine((MsgtxtSty(11)) & " II  " & Ile_wkr2)
                Akty = Akty + 4.8
                Nazwapliku = Application.StartupPath + "\IXREREN_Zakl1.bmp"
        End Select
        ' The diagram goes at a fixed spot on the page; only its file depends on TypSt.
        ka1.WriteLine("5,95.,25., 80.,38.")
        ka1.WriteLine(Nazwapliku)
        NozkaWL()
        ' Closes B2_St.wyd; B2_St1.wyd was already closed by GlowkaWL.
        ka1.Close()
    End Sub
    ''' <summary>
    ''' Repeats Load's pipeline with mode -1, so the sheet is rebuilt from current values before
    ''' rendering.
    ''' </summary>
    Private Sub tbrDrukuj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrDrukuj.Click
        FileOpen(1, Application.StartupPath + "\W_KK.txt", OpenMode.Output) '1
        Print(1, "-1, 1.0, 0.5, 0.9", vbCrLf)
        Print(1, Application.StartupPath + "\B2_St.wyd", vbCrLf)
        Print(1, Application.StartupPath + "\B2_St1.wyd", vbCrLf)
        FileClose(1)
        Zapis_dla98BP2Sty()
        Shell("""" + Application.StartupPath + "\W98_prt.exe"" """ + Application.StartupPath + "\W_KK.txt" + """", vbHide, True, 10000)
        fs = New FileStream(Application.StartupPath & "\$a2.emf", FileMode.Open, FileAccess.Read)
        PictureBox1.Image = New Bitmap(Bitmap.FromStream(fs))
        fs.Close()
    End Sub

    ''' <summary>
    ''' Same pipeline with mode 1.
    ''' </summary>
    Private Sub tbrDrukujw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrDrukujw.Click
        FileOpen(1, Application.StartupPath + "\W_KK.txt", OpenMode.Output) '1
        Print(1, "1, 1.0, 0.5, 0.9", vbCrLf)
        Print(1, Application.StartupPath + "\B2_St.wyd", vbCrLf)
        Print(1, Application.StartupPath + "\B2_St1.wyd", vbCrLf)
        FileClose(1)
        Zapis_dla98BP2Sty()
        Shell("""" + Application.StartupPath + "\W98_prt.exe"" """ + Application.StartupPath + "\W_KK.txt" + """", vbHide, True, 10000)
        fs = New FileStream(Application.StartupPath & "\$a2.emf", FileMode.Open, FileAccess.Read)
        PictureBox1.Image = New Bitmap(Bitmap.FromStream(fs))
        fs.Close()
    End Sub

    ''' <summary>
    ''' Same pipeline with mode 2.
    ''' </summary>
    Private Sub tbrZapiszEMF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrZapiszEMF.Click
        FileOpen(1, Application.StartupPath + "\W_KK.txt", OpenMode.Output) '1
        Print(1, "2, 1.0, 0.5, 0.9", vbCrLf)
        Print(1, Application.StartupPath + "\B2_St.wyd", vbCrLf)
        Print(1, Application.StartupPath + "\B2_St1.wyd", vbCrLf)
        FileClose(1)
        Zapis_dla98BP2Sty()
        Shell("""" + Application.StartupPath + "\W98_prt.exe"" """ + Application.StartupPath + "\W_KK.txt" + """", vbHide, True, 10000)
        fs = New FileStream(Application.StartupPath & "\$a2.emf", FileMode.Open, FileAccess.Read)
        PictureBox1.Image = New Bitmap(Bitmap.FromStream(fs))
        fs.Close()
    End Sub

    Private Sub tbrExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrExit.Click
        ' Signals with False, unlike tbrWroc, before the form closes.
        Kontynuacja = False
        Me.Close()

    End Sub
End Class
