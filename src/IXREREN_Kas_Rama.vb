' Analyses a continuous beam of equal spans by the displacement method, then checks each row of a
' sheet catalogue against the reactions, moments and deflection that result. Czytaj_Kat fills the
' catalogue arrays. Wymiaruj sets the spans, calls BelkaSt with i_ana = 0 for the characteristic
' load and then with i_ana = 1 for the design load, and passes each row to NosnBZp or NosnBZn.
' BelkaSt leaves its results in arrays it shares with the other routines (RR, MS, MD, MD_CH, MD1,
' MD2, MG1, MG2, VD, VG). The checks read those arrays and fill Warunek(1 .. Liczba_war), and
' Wymiaruj compares the largest ratio with the limit. The second BelkaSt call overwrites
' everything except MD_CH, so the characteristic call must come first.
Option Explicit On
Imports System.Math

Module IXREREN_Kas_Rama
    '------------------------

    Public MS_CH1 As Double
    Public MS_CH2 As Double


    Private Wyjscie_Czytaj_ekr1 As Boolean

    Private r_mg1 As Object, r_mg2 As Object, r_mg3 As Object
    Private s_mg1 As Object, b_Mg As Object, J_Mgp As Object, J_Mgn As Object
    Private L_Mg As Object

    Public qLe(3) As Single, qPe(3) As Single
    Public qLe_ch(3) As Single, qPe_ch(3) As Single

    Private robL As Object, kroL As Object, rob1 As Object, rob2 As Object
    Private m_map As Object, m_man As Object, MR As Single, NM As Single
    Public LSte(3) As Integer, VD(11) As Double, VG(10) As Double
    Public MD1(11) As Double, MD2(10) As Double, MG1(10) As Double, MG2(10) As Double
    ''' <summary>
    ''' aobc(i) and bobc(i) are the start and end of the load on span i in mm, measured from its
    ''' left support; BelkaSt turns them into m.
    ''' </summary>
    Public aobc(3), bobc(3) As Object, wsp_uKK(3) As Double
    Public T_RowneL(4) As Object, IleMatzw(21) As Integer, IleMatzakL(21)
    Public Ile_L, Ile_t, Ile_b, Nr_lk, Nr_bk, Liczba_war
    ''' <summary>
    ''' gk is the weight of each catalogue row; Wymiaruj uses it to point ilekka at the lightest
    ''' recorded row.
    ''' </summary>
    Public gam_Mg As Single, gam_M As Single, gk(13) As Single
    Public Jminp(13), Jmaxp(13), Jminn(13), Jmaxn(13), Jmin(13), Jmax(13)
    Dim TabWpR(13, 39), TabWnR(13, 39), TabWp(13, 39), TabWn(13, 39)
    Dim TabU1(3, 39), TabU2(3, 39), TabU3(3, 39), TabU4(3, 39)
    Dim T_PRap(13), T_PRan(13)
    Public T_MRp(13), T_MRn(13)
    Dim TabugieP(3, 13, 39), TabugieN(3, 13, 39), TabugieR(3, 13, 39), TabugieS(3, 13, 39)

    ''' <summary>
    ''' Warunek holds the utilisation ratios of the row checked last; a ratio above 1, or above
    ''' Fire_lim when Fire_yes = 1, fails the row.
    ''' </summary>
    Dim Warunek(30), TabU1p(13, 39), TabU1n(13, 39), WykorzUg(5)
    Dim T_JMgp(13), T_JMgn(13), Tm_map(13), Tm_man(13)
    ''' <summary>
    ''' CDbl turns a numeric string or boxed number into a Double; a value it cannot convert throws.
    ''' </summary>
    Private Function Fix_MG(liczba As Object) As Double
        Return CDbl(liczba)

    End Function

    ''' <summary>
    ''' Skips Ile_rek lines in both file 1 and file 2, so both must already be open for input.
    ''' </summary>
    Private Sub PrzewinSt(Ile_rek As Integer)
        Dim i As Integer
        '---------------------------------
        For i = 1 To Ile_rek
            LineInput(1)
        Next i
        '------

        For i = 1 To Ile_rek
            LineInput(2)
        Next i
        '--------------------------------------------------------------------
    End Sub
    '---------------------------------

    Public Sub BelkaSt(ByVal kk As Integer)
        ' Solves load case kk: 1 takes Ssa_*, 2 takes Obc_*, and i_ana picks the _ch or _ob value.
        ' Each support has two unknowns, deflection and rotation. EI is taken as 1, so moments and
        ' shears are exact for spans of equal stiffness, while F holds EI times the displacements.
        Dim Am(4, 4), U(22, 22), F(22), X(22), FC(22, 22), FC2(22, 22) As Double
        Dim Pa(10), Pb(10), Ma(10), Mb(10), RRg(10), SSg(10), XMD(10) As Double
        Dim q1, q2, L, L2, L3, Piv, Suma, d1, d2, d3, d4, c6, c4, c2, c12, Ml, Mk, Mp As Double
        Dim Tl(10), Tp(10) As Double
        Dim MM(51, 10), UG(51, 10) As Double
        Dim dx, xx, x1, x2, c, e, w1, w2, w3, w4, w5, w6, w7, Ma0, Mb0, Ra0, Rb0, Dq, R1, R2, Mx, Tx As Double
        Dim qr, Mw1, Mw2, Rw1, Rw2, Mo1, Mo2 As Double
        Dim i, j, k, ip, ig, jg, Nst, Npod
        Dim Nst1, j1, k1, i1, i2, i3, i4

        ' Liczba_przes spans give Npod supports and Nst = 2·Npod unknowns; for example 3 spans
        ' give 4 supports and 8 unknowns, and U and X hold at most 22.
        Npod = Liczba_przes + 1
        Nst = Npod * 2
        For i = 1 To Nst
            X(i) = 0
            For j = 1 To Nst
                U(i, j) = 0
            Next
        Next

        For i = 1 To Npod
            RR(i) = 0
        Next i

        '------------------------
        For i = 1 To Liczba_przes
            ' LSt is in mm. Am is the 4x4 bending stiffness of a span whose unknowns are
            ' deflection and rotation at each end.
            L = LSt(i) * 0.001
            L2 = L * L
            L3 = L2 * L
            Am(1, 1) = 12 / L3
            Am(1, 2) = -6 / L2
            Am(1, 3) = -12 / L3
            Am(1, 4) = -6 / L2
            Am(2, 2) = 4 / L
            Am(2, 3) = 6 / L2
            Am(2, 4) = 2 / L
            Am(3, 3) = 12 / L3
            Am(3, 4) = 6 / L2
            Am(4, 4) = 4 / L
            Am(2, 1) = Am(1, 2)
            Am(3, 1) = Am(1, 3)
            Am(3, 2) = Am(2, 3)
            Am(4, 1) = Am(1, 4)
            Am(4, 2) = Am(2, 4)
            Am(4, 3) = Am(3, 4)


            ' For kk other than 1 or 2, q1 keeps its previous value.
            Select Case kk
                Case 1
                    If i_ana = 0 Then
                        q1 = Ssa_ch
                    Else
                        q1 = Ssa_ob
                    End If
                Case 2
                    If i_ana = 0 Then
                        q1 = Obc_ch
                    Else
                        q1 = Obc_ob
                    End If

            End Select

            q2 = q1
            x1 = 0.001 * aobc(i)
            x2 = 0.001 * bobc(i)
            c = x2 - x1
            e = c / L
            w1 = x1 + c * 0.5
            w2 = L - x2 + c * 0.5
            ' Fixed-end moments and reactions for a uniform load between x1 and x2. For a full
            ' load (x1 = 0, x2 = L): c = L, e = 1 and w1 = w2 = L/2, so Ma0 = -qL²/12, Mb0 =
            ' qL²/12 and Ra0 = qL/2.
            w7 = q1 * w1 * w2 * e
            Ma0 = -w7 * (w2 / L - c * c * (2 / w1 - 1 / w2) / L / 12)
            Mb0 = w7 * (w1 / L - c * c * (2 / w2 - 1 / w1) / L / 12)
            Ra0 = q1 * e * w2
            Rb0 = q1 * c
            ' The w3 terms add a linearly varying part. With w3 = 0, Ma0 and Mb0 stay unchanged
            ' and Ra0 is only rebalanced by the end moments, so a full load still gives Ra0 = Rb0
            ' = qL/2.
            w3 = 0
            w4 = e / 3
            w1 = x1 / L + w4 + w4
            w2 = (L - x2) / L + w4
            w5 = w4 * w4 * w4 * 0.2 / w1 / w2
            w6 = w4 * w4 * 0.5 / w1 / w2
            w7 = w3 * e * w1 * w2 * 0.5 * L * L
            Ma0 = Ma0 - w7 * (w2 - (3 * w2 - 1) * w6 - w5)
            Mb0 = Mb0 + w7 * (w1 - (3 * w1 - 1) * w6 + w5)
            Ra0 = Ra0 + w3 * c * w2 * 0.5 - (Ma0 + Mb0) / L
            Rb0 = (q1 + w3 * 0.5) * c - Ra0
            ' These are the nodal loads on the span's four unknowns. The moments change sign from
            ' fixed-end to nodal, so a full load gives Ma = qL²/12 and Mb = -qL²/12.
            Pa(i) = Ra0 + Rw1
            Pb(i) = Rb0 + Rw2
            Ma(i) = -Ma0 - Mw1
            Mb(i) = -Mb0 - Mw2

            Dq = 0
            ' With q1 = q2, w1 = w2 = c/2, so R1 and R2 are the simply supported reactions of the
            ' loaded part, for example qL/2 each under full load.
            Dq = (x2 - x1) / (2 * q1) / 3
            w1 = (q1 + 2 * q2) * Dq
            w2 = (q1 * 2 + q2) * Dq
            w3 = (q1 + q2) * (x2 - x1) * 0.5 / L
            R1 = w3 * (L - x2 + w2)
            RRg(i) = R1
            R2 = w3 * (x1 + w1)
            SSg(i) = R2
            w5 = q2 - q1
            w6 = x2 - x1
            dx = L / 50
            ' Samples 50 points per span. MM gets the simply supported moment (sagging positive)
            ' and UG the load lying left of xx; both are later turned into the continuous beam's
            ' moment and shear. Under a full load q, xx = L/2 gives MM = qL²/8 and UG = qL/2.
            For j = 1 To 50
                xx = dx * j
                Tx = xx * qr
                Mx = Mo1 * xx - xx * xx * qr * 0.5
                If q1 + q2 = 0 Then
                ElseIf xx <= x1 Then
                    Mx = Mx + R1 * xx
                Else
                    If xx >= x2 Then
                        Mx = Mx + R2 * (L - xx)
                        Tx = Tx + R1 + R2
                    Else
                        w4 = q1 + (xx - x1) * w5 / w6
                        w2 = xx - x1
                        Tx = Tx + (q1 + w4) * 0.5 * w2
                        Mx = Mx + R1 * xx - w2 * w2 * (2 * q1 + w4) / 6
                    End If
                End If
                MM(j, i) = Mx
                UG(j, i) = Tx
            Next j

            ' Adds the span to the global system. Span i owns unknowns 2i-1 and 2i at its left
            ' support and 2i+1 and 2i+2 at its right, so neighbouring spans share two rows and
            ' columns.
            For j = 1 To 4
                ig = j + 2 * (i - 1)
                Select Case j
                    Case 1
                        X(ig) = X(ig) + Pa(i)
                    Case 2
                        X(ig) = X(ig) + Ma(i)
                    Case 3
                        X(ig) = X(ig) + Pb(i)
                    Case 4
                        X(ig) = X(ig) + Mb(i)
                End Select
                For k = 1 To 4
                    jg = k + 2 * (i - 1)
                    U(ig, jg) = U(ig, jg) + Am(j, k)
                Next k
            Next j
        Next i

        '------------------------
        For i = 1 To Npod
            ' Each support is held vertically: its deflection unknown gets a unit row and column
            ' and zero load, so it solves to 0 and only the rotations stay free.
            ip = (i - 1) * 2 + 1
            For j = 1 To Nst
                U(ip, j) = 0
                U(j, ip) = 0
            Next j
            U(ip, ip) = 1
            X(ip) = 0
        Next i

        ' Inverts U in place by Gauss-Jordan elimination with a column shift. Each pass divides
        ' row i by its first entry, shifts the row left and puts 1/Piv in the last column, then
        ' removes that column from every other row. There are no row exchanges, so each pivot U(i,
        ' 1) must be nonzero.
        Nst1 = Nst - 1
        For i = 1 To Nst
            Piv = U(i, 1)
            For j = 1 To Nst1
                j1 = j + 1
                U(i, j) = U(i, j1) / Piv
            Next j
            U(i, Nst) = 1 / Piv
            For j = 1 To Nst
                If j = i Then
                Else
                    Piv = U(j, 1)
                    For k = 1 To Nst1
                        k1 = k + 1
                        U(j, k) = U(j, k1) - U(i, k) * Piv
                    Next k
                    U(j, Nst) = -U(i, Nst) * Piv
                End If
            Next j
        Next i

        ' F = U·X: odd entries are deflections (0 at the supports) and even entries are rotations,
        ' both times EI.
        For i = 1 To Nst
            Suma = 0
            For j = 1 To Nst
                Suma = Suma + U(i, j) * X(j)
            Next j
            F(i) = Suma
        Next i

        '------------------------
        For i = 1 To Liczba_przes
            x1 = 0.001 * aobc(i)
            x2 = 0.001 * bobc(i)
            ' i1 .. i4 are the span's global unknowns, numbered as in the assembly.
            i1 = 2 * i - 1
            i2 = i1 + 1
            i3 = i1 + 2
            i4 = i1 + 3
            d1 = F(i1)
            d2 = F(i2)
            d3 = F(i3)
            d4 = F(i4)
            L = LSt(i) * 0.001
            L2 = L * L
            L3 = L2 * L
            x1 = 0.001 * aobc(i)
            x2 = 0.001 * bobc(i)
            c6 = 6 / L2
            c4 = 4 / L
            c2 = 2 / L
            c12 = 12 / L3
            ' End moments as bending moments, sagging positive: stiffness times end rotations
            ' minus the fixed-end part. For one span under full load, d2 = qL³/24 and d4 =
            ' -qL³/24, which gives Ml = Mp = 0.
            Ml = d1 * c6 + d2 * c4 - d3 * c6 + d4 * c2 - Ma(i)
            Mp = -(d1 * c6 + d2 * c2 + d3 * c6 + d4 * c4) + Mb(i)
            MS(i) = Ml
            MS(i + 1) = Mp
            ' End shears; for one span under full load these are Tl = qL/2 and Tp = -qL/2.
            Tl(i) = d1 * c12 - d2 * c6 - d3 * c12 - d4 * c6 + Pa(i)
            Tp(i) = d1 * c12 - d2 * c6 - d3 * c12 - d4 * c6 - Pb(i)
            ' Support i+1 seen from span i's right end (MD, VD) and from span i+1's left end (MG, VG).
            MD1(i) = Mp : MD2(i) = Mp : VD(i) = Tp(i)
            If i > 1 Then MG1(i - 1) = Ml : MG2(i - 1) = Ml : VG(i - 1) = Tl(i)
            ' An inner support gathers Tl of the span on its right and -Tp of the span on its
            ' left.
            RR(i) = RR(i) + Tl(i)
            RR(i + 1) = RR(i + 1) - Tp(i)
            dx = L / 50
            Tx = Tl(i)
            UG(0, i) = Tx
            MM(0, i) = Ml
            UG(51, i) = Tp(i)
            MM(51, i) = Mk
            ' MD starts far below any real moment and ends as the largest sagging moment on the
            ' span; XMD records where it occurs.
            MD(i) = -10000000000.0
            For j = 1 To 50
                xx = dx * j
                ' Adds the straight line between the end moments to the simply supported moment.
                MM(j, i) = Ml * (L - xx) / L + Mp * xx / L + MM(j, i)
                If MM(j, i) > MD(i) Then
                    MD(i) = MM(j, i)
                    XMD(i) = xx
                End If
                ' Turns load into shear: the left-end shear minus the load to the left.
                UG(j, i) = Tx - UG(j, i)
                ' A sign change in shear between two samples marks a moment peak, which linear
                ' interpolation places. For example, shears 3 and -1 give w1 = 0.75 and c = dx·(j
                ' - 0.25), and the moment is then recomputed exactly at c.
                If UG(j, i) * UG(j - 1, i) <= 0 Then
                    w1 = Abs(UG(j - 1, i)) / (Abs(UG(j, i)) + Abs(UG(j - 1, i)))
                    c = dx * (j - 1 + w1)
                    Select Case kk
                        Case 1
                            If i_ana = 0 Then
                                q1 = Ssa_ch
                            Else
                                q1 = Ssa_ob
                            End If
                        Case 2
                            If i_ana = 0 Then
                                q1 = Obc_ch
                            Else
                                q1 = Obc_ob
                            End If
                    End Select
                    q2 = q1
                    R1 = RRg(i)
                    R2 = SSg(i)
                    w5 = q2 - q1
                    w6 = x2 - x1
                    ' Same moment formula as in the sampling loop, evaluated at c.
                    If c <= x1 Then
                        Mx = (R1 + Mo1) * c - 0.5 * qr * c * c
                    Else
                        If c >= x2 Then
                            Mx = (R2 + Mo2) * (L - c) - 0.5 * qr * (L - c) * (L - c)
                        Else
                            w4 = q1 + (c - x1) * w5 / w6
                            w2 = c - x1
                            Mx = (R1 + Mo1) * c - w2 * w2 * (2 * q1 + w4) / 6 - qr * x1 * (c - 0.5 * x1)
                        End If
                    End If
                    w2 = Ml * (L - c) / L + Mp * c / L + Mx
                    If w2 > MD(i) Then
                        MD(i) = w2
                        XMD(i) = c
                    End If
                End If
            Next j
            ' Only the characteristic run writes MD_CH. It adds the size of the end-moment line at
            ' XMD to MD, which under hogging ends gives the simply supported moment there. For two
            ' equal spans: Ml = 0, Mp = -qL²/8, XMD = 3L/8, MD = 9qL²/128 and MD_CH = 15qL²/128.
            If i_ana = 0 Then
                c = MD(i) + Abs((MS(i + 1) - MS(i)) / L * XMD(i) + MS(i))
                MD_CH(i) = c
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Reads the sheet catalogue Baza\BP2Kat.dan: Ile_t, then one row per sheet and thickness.
    ''' </summary>
    Public Sub Czytaj_Kat()
        ' Uses file number 1. Each row holds 13 comma-separated fields in the order read, and
        ' Ile_t may not exceed 13, the upper bound of gk, Jminp and the other arrays declared
        ' here.
        FileOpen(1, Application.StartupPath & "\Baza\BP2Kat.dan", OpenMode.Input)
        Input(1, Ile_t)
        For i As Integer = 1 To Ile_t
            Input(1, Typ(i)) : Input(1, Lista_blach(i)) : Input(1, tk(i)) : Input(1, gk(i))
            Input(1, Jminp(i)) : Input(1, Jmaxp(i)) : Input(1, Jminn(i)) : Input(1, Jmaxn(i))
            Input(1, T_PRap(i)) : Input(1, T_PRan(i)) : Input(1, T_MRp(i)) : Input(1, T_MRn(i)) : Input(1, T_VR(i))
        Next
        FileClose(1)
    End Sub

    ''' <summary>
    ''' The design run behind Oblicz: equal spans L under full load, the beam for the characteristic
    ''' (MD_CH) and the design load (RR, MS, MD), then each catalogue row (only Nr_t for Szuka = 3).
    ''' Rows that pass, or the chosen row whatever its result, go into NazOK ... WykorzU from 1.
    ''' </summary>
    Public Sub Wymiaruj()
        Dim WW, WU, Li As Double
        Dim i, r
        ' Every span gets length L and a load over its whole length; BelkaSt reads only the first
        ' Liczba_przes spans.
        For i = 1 To 3
            LSt(i) = L : aobc(i) = 0 : bobc(i) = L
        Next
        ' The characteristic run writes MD_CH. The design run that follows leaves RR, MS, MD and
        ' the support arrays holding design values for the checks.
        i_ana = 0 : BelkaSt(2)
        i_ana = 1 : BelkaSt(2)

        ' nrOK counts the recorded rows; ilekka points to the lightest of them and is 0 while none
        ' is recorded.
        nrOK = 0 : ilekka = 0 : NazOK(1) = ""
        For r = 1 To Ile_t
            If Szuka = 3 And r <> Nr_t Then Continue For
            ' Pozytyw picks the row's positive or negative resistances and stiffnesses.
            If Pozytyw Then
                NosnBZp(tk(r), b, T_PRap(r), T_MRp(r), T_MRn(r), T_VR(r))
                Jmin(r) = Jminp(r) : Jmax(r) = Jmaxp(r)
            Else
                NosnBZn(tk(r), b, T_PRan(r), T_MRp(r), T_MRn(r), T_VR(r))
                Jmin(r) = Jminn(r) : Jmax(r) = Jmaxn(r)
            End If
            ' WW becomes the largest ratio the check just wrote.
            WW = Warunek(1)
            For i = 2 To Liczba_war
                WW = Max(WW, Warunek(i))
            Next
            ' Deflection f = 5/48 M L² / (E J) in m, with E = 210 000 N/mm² in kN/m² and J from
            ' cm4/m to m4/m, against the limit L/150, L/200 or L/300.
            WU = 0
            For i = 1 To Liczba_przes
                Li = LSt(i) * 0.001
                ' For example, MD_CH = 2 kNm/m, Li = 3 m, Jmin = 50 cm4/m and Ugie = 1 give f =
                ' 1.875/105 ≈ 0.0179 m against 0.02 m, so WU ≈ 0.89.
                WU = Max(WU, 5 / 48 * MD_CH(i) * Li * Li / (210000000.0 * Jmin(r) * 0.00000001) / (Li / Choose(Ugie, 150, 200, 300)))
            Next
            ' Unless Szuka = 3, a row is recorded only when both WW and WU stay within their
            ' limits.
            If Szuka = 3 Or (WW <= If(Fire_yes = 1, Fire_lim, 1) And WU <= 1) Then
                nrOK = nrOK + 1
                NazOK(nrOK) = Lista_blach(r) : tOK(nrOK) = tk(r) : GOK(nrOK) = gk(r)
                JminOK(nrOK) = Jmin(r) : JmaxOK(nrOK) = Jmax(r)
                WykorzW(nrOK) = WW : WykorzU(nrOK) = WU
                ' The strict < keeps the earlier row when two weights tie.
                If ilekka = 0 OrElse gk(r) < GOK(ilekka) Then ilekka = nrOK
                If Szuka = 3 Then Ident = Lista_blach(r) : Nr_wybr_blachy = Typ(r)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills Warunek for the positive orientation: one ratio for the end reaction, one per span
    ''' moment and seven per inner support. Three spans therefore give 1 + 3 + 14 = 18 ratios, and
    ''' Liczba_war ends as their count.
    ''' </summary>
    Public Sub NosnBZp(ByVal tw As Single, ByVal b As Single, ByVal PRsp As Single, ByVal MRp As Single, ByVal MRn As Single, ByVal VR As Single)
        Dim Axp As Double, k8 As Double, k10 As Double, k11r As Double
        Dim i
        '------------------------------------------
        For i = 1 To 30
            Warunek(i) = 0.0
        Next

        '-------------------------------------------------------------
        Liczba_war = 1
        ' The end reaction with the larger magnitude is used, but its sign is kept, so a negative
        ' reaction gives a negative ratio.
        If Abs(RR(1)) > Abs(RR(Liczba_przes + 1)) Then
            Warunek(1) = RR(1) / PRsp
        Else
            Warunek(1) = RR(Liczba_przes + 1) / PRsp
        End If
        For i = 1 To Liczba_przes

            Liczba_war = Liczba_war + 1
            ' A sagging span moment is measured against MRp; a hogging or zero moment is measured
            ' by size against MRn.
            If MD(i) > 0 Then

                Warunek(Liczba_war) = MD(i) / MRp
            Else
                Warunek(Liczba_war) = Math.Abs(MD(i)) / MRn

            End If
        Next
        ' Axp scales PRsp by a ratio of two expressions in b and tw; each inner reaction is
        ' checked against 2·Axp.
        Axp = PRsp * (0.15 * (0.5 + Sqrt(0.02 * b / tw))) / (0.07 * (0.5 + Sqrt(0.2 / tw)))


        ' Covers the inner supports only: support i + 1, between spans i and i + 1.
        For i = 1 To Liczba_przes - 1
            Liczba_war = Liczba_war + 1
            If MD2(i) > 0 Then
                Warunek(Liczba_war) = MD2(i) / MRp
            Else
                Warunek(Liczba_war) = Math.Abs(MD2(i)) / MRn
            End If
            Liczba_war = Liczba_war + 1
            If MG1(i) > 0 Then
                Warunek(Liczba_war) = MG1(i) / MRp
            Else
                Warunek(Liczba_war) = Math.Abs(MG1(i)) / MRn
            End If

            Liczba_war = Liczba_war + 1
            Warunek(Liczba_war) = (RR(i + 1)) / (2 * Axp)

            ' Combined check: the largest of k8, k10 and k11r = 0.8·(k8 + k10) that exceeds 1, or
            ' k11r when none does. For example, k8 = 0.9 and k10 = 0.5 give 1.12, while k8 = 0.5
            ' and k10 = 0.4 give 0.72.
            Liczba_war = Liczba_war + 1
            If MD2(i) > 0 Then
                k8 = MD2(i) / MRp
            Else
                k8 = Math.Abs(MD2(i)) / MRn
            End If
            k10 = (RR(i + 1)) / (2 * Axp)
            If k8 > 1.0 Then
                Warunek(Liczba_war) = k8
            End If
            If k10 > 1.0 And k10 > Warunek(Liczba_war) Then
                Warunek(Liczba_war) = k10
            End If
            k11r = 0.8 * (k8 + RR(i + 1) / (2 * Axp))
            If k11r > 1.0 And k11r > Warunek(Liczba_war) Then
                Warunek(Liczba_war) = k11r
            End If
            If Warunek(Liczba_war) = 0.0 Then Warunek(Liczba_war) = k11r
            ' The same combined check, using the moment from the span on the right.
            Liczba_war = Liczba_war + 1
            If MG1(i) > 0 Then
                k8 = (MG1(i)) / MRp
            Else
                k8 = Math.Abs(MG1(i)) / MRn
            End If
            k10 = (RR(i + 1)) / (2 * Axp)
            If k8 > 1.0 Then
                Warunek(Liczba_war) = k8
            End If
            If k10 > 1.0 And k10 > Warunek(Liczba_war) Then
                Warunek(Liczba_war) = k10
            End If
            k11r = 0.8 * (k8 + RR(i + 1) / (2 * Axp))
            If k11r > 1.0 And k11r > Warunek(Liczba_war) Then
                Warunek(Liczba_war) = k11r
            End If
            If Warunek(Liczba_war) = 0.0 Then Warunek(Liczba_war) = k11r


            Liczba_war = Liczba_war + 1
            ' Moment and shear at the support combined as a vector sum; both support moments are
            ' measured against MRn, whatever their sign.
            Warunek(Liczba_war) = Sqrt(MD1(i) * MD1(i) / (MRn * MRn) + VD(i) * VD(i) / (VR * VR))
            Liczba_war = Liczba_war + 1
            Warunek(Liczba_war) = Sqrt(MG2(i) * MG2(i) / (MRn * MRn) + VG(i) * VG(i) / (VR * VR))

        Next

    End Sub

    ''' <summary>
    ''' Fills Warunek with the same layout and count as NosnBZp, for the negative orientation: MRp
    ''' and MRn swap roles, so a sagging span moment is measured against MRn, and Axn comes from
    ''' PRsn.
    ''' </summary>
    Public Sub NosnBZn(ByVal t As Single, ByVal b As Single, ByVal PRsn As Single, ByVal MRp As Single, ByVal MRn As Single, ByVal VR As Single)
        Dim Axn As Double, k8 As Double
        Dim i


        For i = 1 To 30
            Warunek(i) = 0.0
        Next

        '------------------------------------------------------------------------------------
        Liczba_war = 1
        If Abs(RR(1)) > Abs(RR(Liczba_przes + 1)) Then
            Warunek(1) = RR(1) / PRsn
        Else
            Warunek(1) = RR(Liczba_przes + 1) / PRsn
        End If

        For i = 1 To Liczba_przes

            Liczba_war = Liczba_war + 1
            If MD(i) > 0 Then

                Warunek(Liczba_war) = MD(i) / MRn
            Else
                Warunek(Liczba_war) = Math.Abs(MD(i)) / MRp

            End If
        Next
        Axn = PRsn * (0.15 * (0.5 + Sqrt(0.02 * b / t))) / (0.07 * (0.5 + Sqrt(0.2 / t)))

        For i = 1 To Liczba_przes - 1
            Liczba_war = Liczba_war + 1
            If MD2(i) > 0 Then
                Warunek(Liczba_war) = MD2(i) / MRn
            Else
                Warunek(Liczba_war) = Math.Abs(MD2(i)) / MRp
            End If
            Liczba_war = Liczba_war + 1                                           'Moment zginajacy
            If MG1(i) > 0 Then
                Warunek(Liczba_war) = MG1(i) / MRn
            Else
                Warunek(Liczba_war) = Math.Abs(MG1(i)) / MRp
            End If
            Liczba_war = Liczba_war + 1
            Warunek(Liczba_war) = (RR(i + 1)) / (2 * Axn)

            ' The combined checks here always take 0.8·(k8 + k10), with no selection above 1. For
            ' example, k8 = 1.1 and k10 = 0.2 give 1.04, where NosnBZp gives 1.1.
            Liczba_war = Liczba_war + 1
            If MD2(i) > 0 Then
                k8 = MD2(i) / MRn
            Else
                k8 = Math.Abs(MD2(i)) / MRp
            End If
            Warunek(Liczba_war) = 0.8 * (k8 + RR(i + 1) / (2 * Axn))

            Liczba_war = Liczba_war + 1                                               'Moment zginajacy
            If MG1(i) > 0 Then
                k8 = (MG1(i)) / MRn
            Else
                k8 = Math.Abs(MG1(i)) / MRp
            End If
            Warunek(Liczba_war) = 0.8 * (k8 + RR(i + 1) / (2 * Axn))


            Liczba_war = Liczba_war + 1
            ' Moment and shear combined as a vector sum, as in NosnBZp: ratios 0.3 and 0.4 give 0.5.
            Warunek(Liczba_war) = Sqrt(MD1(i) * MD1(i) / (MRp * MRp) + VD(i) * VD(i) / (VR * VR))
            Liczba_war = Liczba_war + 1
            Warunek(Liczba_war) = Sqrt(MG2(i) * MG2(i) / (MRp * MRp) + VG(i) * VG(i) / (VR * VR))
        Next
    End Sub


End Module
