Imports System.Runtime.InteropServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' What the tests share: the program's folder, a design run as Oblicz runs it, answers to dialogs.
Module Pomoc
    <DllImport("__Internal")>
    Private Function mono_runtime_set_main_args(ByVal argc As Integer, <MarshalAs(UnmanagedType.LPArray, ArraySubType:=UnmanagedType.LPStr)> ByVal argv As String()) As Integer
    End Function

    ''' <summary>
    ''' Under the test host, Mono's Application.StartupPath is the host's folder. Pointing argv[0] at
    ''' the test output makes it the folder where the build put the program, its data and W98_prt.exe.
    ''' Then reads what IXREREN_Dane's Load reads, in Polish.
    ''' </summary>
    Sub Przygotuj()
        mono_runtime_set_main_args(1, {Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "IXREREN.exe")})
        Jezyk = 0
        Czytaj_MsgKas()
        Czytaj_MsgBle()
        Czytaj_Kat()
    End Sub

    Function Formy() As Global.IXREREN.My.MyProject.MyForms
        Return Global.IXREREN.My.MyProject.Forms
    End Function

    Function Plik(ByVal Nazwa As String) As String
        Return File.ReadAllText(Path.Combine(Application.StartupPath, Nazwa))
    End Function

    Sub Usun(ByVal Nazwa As String)
        File.Delete(Path.Combine(Application.StartupPath, Nazwa))
    End Sub

    ''' <summary>The input that Oblicz reads from IXREREN_Dane, then its design run.</summary>
    Sub Projekt(ByVal Schemat As Integer, ByVal Rozp As Single, ByVal q_ob As Single, ByVal q_ch As Single, ByVal Poz As Boolean, ByVal Szukaj As Integer, Optional ByVal Nr As Integer = 1)
        Schema = Schemat : KodPrzes = Schemat
        Liczba_przes = Choose(Schemat + 1, 1, 2, 3, 2, 3)
        L = Rozp : b = 100 : Obc_ob = q_ob : Obc_ch = q_ch : Pozytyw = Poz
        Ugie = 2 : Fire_yes = 0 : Szuka = Szukaj : Nr_t = Nr
        Wymiaruj()
    End Sub

    ''' <summary>
    ''' Runs Akcja once on the next showing of F, from the form's own message loop, so that a modal
    ''' dialog is answered instead of left waiting. Gives back the handler, for a test to take off
    ''' an answer that was not needed.
    ''' </summary>
    Function Odpowiedz(ByVal F As Form, ByVal Akcja As Action) As EventHandler
        Dim h As EventHandler = Nothing
        h = Sub(s, e)
                RemoveHandler F.Load, h
                F.BeginInvoke(Akcja)
            End Sub
        AddHandler F.Load, h
        Return h
    End Function

    ''' <summary>The value of a module's private field, such as IXREREN_Kas_Rama's Warunek.</summary>
    Function Pole(ByVal Modul As Type, ByVal Nazwa As String) As Object
        Return Modul.GetField(Nazwa, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
    End Function
End Module
