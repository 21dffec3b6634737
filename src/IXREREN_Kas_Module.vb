''' <summary>
''' Module-level state and helpers shared by the calculation forms: unit suffix constants for
''' displayed values, public variables holding design inputs, chosen steels and result tables, and
''' routines that save and load these settings, load language-specific texts, format numbers and
''' wrap a few kernel32 calls. Czytaj_cfg fills the globals from the startup folder's cfg files and
''' ZapiszK_cfg writes them back, so the field order in the two must stay the same. Every file
''' routine uses file number 1, so one must close it before another opens it.
''' </summary>
Module IXREREN_Kas_Module
    Public Const mm As String = " mm"
    Public Const kNm2 = " kN/m2"
    Public Const kGm2 = " kG/m2"
    Public Const cm4m = " cm4/m"
    Public Const kNm = " kN/m"

    'Szukanie folderu TEMP
    Private Declare Function GetTempPath Lib "kernel32" Alias "GetTempPathA" (ByVal nBufferLength As Integer, ByVal lpBuffer As String) As Integer
    Declare Function GetVersion Lib "kernel32" Alias "GetVersion" () As Integer
    Dim buffer As String
    Dim length, err As Integer
    Public Liczba_przes As Object
    Public Ssa_ob As Object
    Public Ssa_ch As Object
    Public Sub ZapiszK_cfg()
        ' Each record is one or more values followed by a text label; Czytaj_cfg reads the values
        ' and drops the label into robstr, so records and labels must be changed here and there
        ' together.
        FileOpen(1, Application.StartupPath & "\BP2Kas.cfg", OpenMode.Output)

        ' Czytaj_cfg skips this whole line with LineInput and takes the language from B2Main.cfg
        ' instead.
        Print(1, Jezyk, "Język", vbNewLine)
        Print(1, Schema, "Schema", vbNewLine)
        Print(1, Format(L, "####0"), "rozp_L", vbNewLine)
        Print(1, NaszFor(b, "###0."), "b", vbNewLine)
        ' NaszFor keeps the decimal point a dot whatever the locale, so the file reads back the
        ' same on any machine.
        Print(1, NaszFor(Obc_ob, "###.000"), NaszFor(Obc_ch, "###.000"), "Parcie", vbNewLine)
        Print(1, NaszFor(Ssa_ob, "###.000"), NaszFor(Ssa_ch, "###.000"), "Ssanie", vbNewLine)
        Print(1, Ugie, "Ugiecie", vbNewLine)
        Print(1, TypWym, "Typ_Wym", vbNewLine)
        Print(1, Nr_t, "Nr_t", vbNewLine)
        ' The two header lines carry no label, so Czytaj_cfg reads them straight into Nagl4 and
        ' Nagl6 without a following robstr read.
        Print(1, Nagl4, vbNewLine)
        Print(1, Nagl6, vbNewLine)
        ' Fire_lim is stored as a percentage: 0.125 is written as 12.5 and Czytaj_cfg divides it
        ' by 100 again.
        Print(1, Fire_yes, NaszFor(100 * Fire_lim, "##0.0"), "Ppoz", vbNewLine)
        ' Nr_stali is overwritten here from StalWyb(2): a value of 1 saves 2, anything else saves
        ' 3.
        If StalWyb(2) = 1 Then Nr_stali = 2 Else Nr_stali = 3
        Print(1, Nr_stali, "Wybrane_stale", vbNewLine)
        For i As Integer = 1 To 3
            Print(1, Format(LSt(i), "####0"), "rozpietosc L", Format(i, "#0"), vbNewLine)
        Next
        FileClose(1)
    End Sub

    Public Sub Czytaj_cfg()
        ' Jezyk must be loaded before Czytaj_MsgKas or Czytaj_MsgBle, which choose their text file
        ' by it.
        FileOpen(1, Application.StartupPath & "\B2Main.cfg", OpenMode.Input)
        Input(1, Jezyk)
        FileClose(1)
        FileOpen(1, Application.StartupPath & "\BP2Kas.cfg", OpenMode.Input)
        LineInput(1)
        Input(1, Schema)
        Input(1, robstr)
        ' Maps Schema to a count: 0, 1 and 2 give 1, 2 and 3, while 3 gives 4 - 2 = 2 and 4 gives
        ' 5 - 2 = 3.
        Liczba_przes = Schema + 1
        If Liczba_przes > 3 Then Liczba_przes = Liczba_przes - 2
        Input(1, L)
        Input(1, robstr)
        Input(1, b)
        Input(1, robstr)
        Input(1, Obc_ob)
        Input(1, Obc_ch)
        Input(1, robstr)
        Input(1, Ssa_ob)
        Input(1, Ssa_ch)
        Input(1, robstr)
        Input(1, Ugie)
        Input(1, robstr)
        Input(1, TypWym)
        Input(1, robstr)
        Input(1, Nr_t)
        Input(1, robstr)
        Input(1, Nagl4)
        Input(1, Nagl6)
        Input(1, Fire_yes)
        Input(1, Fire_lim)
        Input(1, robstr)
        ' Turns the stored percentage back into a fraction, for example 12.5 into 0.125.
        Fire_lim = Fire_lim / 100
        Input(1, Nr_stali)
        Input(1, robstr)
        For i As Integer = 1 To 3
            Input(1, LSt(i))
            Input(1, robstr)
        Next
        FileClose(1)
    End Sub

    Public Sub Czytaj_MsgKas()

        ' Languages 3 to 6 have no file of their own and read the English texts; for any Jezyk
        ' outside 0 to 6 file number 1 stays closed and the reads below throw.
        Select Case Jezyk
            Case 0
                FileOpen(1, Application.StartupPath & "\B2_Kaspl.txt", OpenMode.Input)
            Case 1, 3 To 6
                FileOpen(1, Application.StartupPath & "\B2_Kasgb.txt", OpenMode.Input)
            Case 2
                FileOpen(1, Application.StartupPath & "\B2_Kasro.txt", OpenMode.Input)
        End Select

        ' The text file must have at least 37 lines, or LineInput reads past its end and throws.
        For i As Integer = 1 To 37
            Msgtxt(i) = LineInput(1)
        Next i
        FileClose(1)

    End Sub

    ''' <summary>
    ''' Reads the 10 lines of the message dialog's texts into MsgtxtBle, the way Czytaj_MsgKas does.
    ''' </summary>
    Public Sub Czytaj_MsgBle()
        Select Case Jezyk
            Case 0
                FileOpen(1, Application.StartupPath & "\B2_Blepl.txt", OpenMode.Input)
            ' Unlike Czytaj_MsgKas, Jezyk 2 also takes the English file here.
            Case 1 To 6
                FileOpen(1, Application.StartupPath & "\B2_Blegb.txt", OpenMode.Input)
        End Select
        For i As Integer = 1 To 10
            MsgtxtBle(i) = LineInput(1)
        Next i
        FileClose(1)
    End Sub

    Public Function NaszFor(ByVal liczba As Single, ByVal A As String) As String
        ' On a locale with a decimal comma, 1.5 with "###.000" formats as "1,500" and is returned
        ' as "1.500"; every comma is replaced, including any grouping comma.
        Return Replace(Format(liczba, A), ",", ".")
    End Function


    Public Schema As Object
    Public ilekka As Object
    Public ilekka2 As Object
    Public ilekka3 As Object
    Dim MsgCS As String
    Dim MsgCS1 As String
    Dim WyjscieSng As Boolean
    Dim Krpr As Integer
    Public nrOK2 As Object
    Public nrOK3 As Object
    Public Gwyb_w As Object
    Public Kontynuacja As Boolean
    Public Wyjscie_Czytaj_ekr As Boolean
    Public Fire_obl As Object
    Public TypWym As Object
    Public Nr_t As Object
    Public Wybr_t As Integer
    Public Nr_stali As Object
    Public typ_sta As Object
    Public i_ana As Object

    Public robstr As String
    Public Krok As Integer
    Public rowne_2 As Boolean
    Public rowne_3 As Boolean
    Public MetodaKT As Boolean
    Public Larkusza As Object
    Public B2WybStaL As Object
    Public Dobrynr As Object


    Public Id2(4) As Object
    Dim idProg As Long
    Dim iExit As Long

    Private Declare Function WaitForSingleObject% Lib "kernel32" _
      (ByVal hHandle As IntPtr, ByVal dwMilliseconds As Integer)

    Private Declare Function OpenProcess Lib "kernel32" _
      (ByVal dwAccess As Integer, ByVal fInherit As Integer, _
      ByVal hObject As Integer) As IntPtr

    Private Declare Function CloseHandle% Lib "kernel32" _
      (ByVal hObject As IntPtr)

    Function WaitForProcess(ByVal taskId As Long, _
        Optional ByVal milliseconds As Long = -1) As Boolean
        Const SYNCHRONIZE = &H100000
        Dim hProcess As IntPtr

        ' Opens the process only with SYNCHRONIZE access, which is all the wait needs; the nonzero
        ' -1 asks for an inheritable handle.
        hProcess = OpenProcess(SYNCHRONIZE, -1, taskId)
        ' With the default -1 the wait has no time limit. Only a failed wait, WAIT_FAILED read as
        ' -1, gives False, so a finished process and a timeout both return True.
        WaitForProcess = WaitForSingleObject(hProcess, milliseconds) <> -1
        Call CloseHandle(hProcess)
    End Function
    Function TemporaryDirectory() As String
        ' Pads the module-level buffer to 261 characters; GetTempPath returns how many characters
        ' it wrote, and Left cuts the padding off at that length.
        buffer = Space(261)
        length = GetTempPath(Len(buffer), buffer)
        TemporaryDirectory = Left(buffer, length)

    End Function
    Public T_VR(20) As Single
    Public Stal(4)
    Public StalWyb(4)
    Public Lista_blach(50)
    Public LSt(3)
    Public MD(10) As Double
    Public MS(11) As Double       'Dla zaokrągleń - nowa procedura 
    Public RR(11) As Double
    Public MD_CH(10) As Double
    Public IleMat(20)
    Public Typ(50)
    Public bk(50)
    Public ZnalW(50)
    Public WykorzW(50)
    Public WykorzU(50)
    Public GOK(50)
    Public tOK(50)
    Public JminOK(50)
    Public JmaxOK(50)
    Public NazOK(50)
    Public ZnalW2(50)          'OK wariant drugi
    Public ZnalW3(50)
    Public MatOK(50)          'OK
    Public MatOK2(50)
    Public MatOK3(50)
    Public NazOK2(50)
    Public NazOK3(50)
    Public bmax1(50)
    Public bmax2(50)
    Public bmax3(50)
    Public GOK_W(50)
    Public InfoL(50)
    Public DrukdodL1(50)

End Module
