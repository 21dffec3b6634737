''' <summary>
''' Shows a single message dialog whose content is picked by the shared value DL14StyL, labels its
''' two buttons in the language given by Jezyk, and reports which button closed it through the
''' shared flag Kontynuacja. On load every optional control is hidden first, and then the chosen
''' style reveals the label, one of two pictures and, for style 1 only, the continue button.
''' Continue sets Kontynuacja to True, back sets it to False, and both then hide and close the form.
''' </summary>
Public Class IXREREN_DL14


    Private Sub IXREREN_DL14_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CenterToScreen()
        ' A Jezyk value outside 0 to 6 matches no case, so both buttons keep the texts they
        ' already had.
        Select Case Jezyk
            Case 0
                Me.cmdDalej_0.Text = "  Dalej  >>"
                btnWroc.Text = "<< Wróć"
            Case 1
                Me.cmdDalej_0.Text = "  Next   >>"
                btnWroc.Text = "<< Back"
            Case 2
                Me.cmdDalej_0.Text = "Mal departe >>"
                btnWroc.Text = "<< Ȋnapoi"
            Case 3
                Me.cmdDalej_0.Text = "Дальше  >>"
                btnWroc.Text = "<< Вернись"
            Case 4
                Me.cmdDalej_0.Text = "Tovább  >>"
                btnWroc.Text = "<< Vissza"
            Case 5
                Me.cmdDalej_0.Text = "Dále  >>"
                btnWroc.Text = "<< Zpět"
            Case 6
                Me.cmdDalej_0.Text = "Ďalej  >>"
                btnWroc.Text = "<< Späť "
        End Select

        ' All optional controls start hidden so only those a style turns on appear. btnWroc is
        ' never hidden, so any DL14StyL outside 1 to 10 leaves just the back button.
        Picture1.Visible = False
        Label1.Visible = False
        Picture2_1.Visible = False
        Picture2_2.Visible = False
        cmdDalej_0.Visible = False

        Select Case DL14StyL
            Case 1
                Label1.Text = MsgtxtBle(1)
                Label1.Visible = True
                Picture2_2.Visible = True
                cmdDalej_0.Visible = True

            Case 2
                Label1.Text = MsgtxtBle(2)
                Label1.Visible = True
                Picture2_1.Visible = True

            Case 3
                Label1.Text = MsgtxtBle(3)
                Label1.Visible = True
                Picture2_1.Visible = True

            Case 4
                ' The format "##00" pads to at least two digits, so bk(1) = 7 reads "07mm".
                Label1.Text = MsgtxtBle(4) & Format(bk(1), "##00") & "mm"
                Label1.Visible = True
                Picture2_1.Visible = True

            Case 5

                Label1.Text = MsgtxtBle(5) & Format(bk(IXREREN_Kas_Rama.Ile_b), "##00") & "mm"
                Label1.Visible = True
                Picture2_1.Visible = True

            Case 6
                Label1.Text = MsgtxtBle(6)
                Label1.Visible = True
                Picture2_1.Visible = True
                ' Styles 6 and 7 clear Kontynuacja already at load, before any button is pressed.
                Kontynuacja = False
            Case 7
                Label1.Text = MsgtxtBle(7)
                Label1.Visible = True
                Picture2_1.Visible = True
                Kontynuacja = False

            Case 8
                Label1.Text = MsgtxtBle(8)
                Label1.Visible = True
                Picture2_1.Visible = True
                cmdDalej_0.Visible = False

            Case 9
                ' Shows a range from 8% to 12% of L, each end truncated by Int; for L = 1250 it
                ' reads "100...150".
                Label1.Text = (MsgtxtBle(9) & " " & (Int(0.08 * L)) & "..." & (Int(0.12 * L)) & " !")
                Label1.Visible = True
                Picture2_1.Visible = True
                cmdDalej_0.Visible = False

            Case 10
                Label1.Text = MsgtxtBle(10)
                Label1.Visible = True
                Picture2_1.Visible = True
                cmdDalej_0.Visible = False
        End Select
    End Sub

    Private Sub cmdDalej_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDalej_0.Click
        ' Kontynuacja records whether the dialog ended through continue (True) or back (False).
        Kontynuacja = True
        Me.Hide()
        Me.Close()
    End Sub

    Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click

        Kontynuacja = False
        Me.Hide()
        Me.Close()
    End Sub


End Class
