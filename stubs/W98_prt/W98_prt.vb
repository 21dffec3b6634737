' Plain stand-in for the outside print and preview program W98_prt.exe: it is not the real
' renderer and printer. It takes the path of W_KK.txt (line 1 the mode, line 2 the sheet script,
' line 3 the header copy), draws the text records of the sheet script on a white page at 5 pixels
' per unit, skips every other record, and saves the page as an image into $a1.emf and $a2.emf
' beside W_KK.txt. It prints nothing and needs no printer, whatever the mode.
Module W98_prt
    Const Skala As Single = 5

    Sub Main(ByVal args() As String)
        Dim Zadanie() As String = File.ReadAllLines(args(0))
        Dim Skrypt() As String = File.ReadAllLines(Zadanie(1).Trim(), Text.Encoding.Default)
        Dim Napisy As New List(Of Object())
        Dim x, y, yMax, h As Single
        Dim i As Integer = 0
        Do While i < Skrypt.Length
            Dim Pola() As String = Skrypt(i).Split(","c)
            Select Case Pola(0).Trim()
                Case "3"
                    ' An empty x goes on after the previous text; "@d" moves the line by d.
                    If Pola(2).StartsWith("@") Then
                        y += Liczba(Pola(2).Substring(1))
                    ElseIf Pola(2) <> "" Then
                        y = Liczba(Pola(2))
                    End If
                    If Pola.Length > 5 AndAlso Pola(5) <> "" Then h = Liczba(Pola(5))
                    If i + 1 < Skrypt.Length Then Napisy.Add(New Object() {Pola(1), y, h, Skrypt(i + 1)})
                    yMax = Math.Max(yMax, y)
                    i += 2
                Case "5"
                    i += 2
                Case Else
                    i += 1
            End Select
        Loop

        Using Strona As New Bitmap(CInt(180 * Skala), CInt((yMax + 20) * Skala)), g As Graphics = Graphics.FromImage(Strona)
            g.Clear(Color.White)
            For Each n As Object() In Napisy
                Using f As New Font(FontFamily.GenericSansSerif, Math.Max(CSng(n(2)), 1) * Skala * 0.7F, GraphicsUnit.Pixel)
                    If n(0) <> "" Then x = Liczba(n(0)) * Skala
                    g.DrawString(n(3), f, Brushes.Black, x, (n(1) - n(2)) * Skala)
                    x += g.MeasureString(n(3), f).Width
                End Using
            Next
            Dim Folder As String = Path.GetDirectoryName(Path.GetFullPath(args(0)))
            Strona.Save(Path.Combine(Folder, "$a1.emf"), Imaging.ImageFormat.Png)
            Strona.Save(Path.Combine(Folder, "$a2.emf"), Imaging.ImageFormat.Png)
        End Using
    End Sub

    Private Function Liczba(ByVal Tekst As String) As Single
        Return Single.Parse(Tekst.Trim(), Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
