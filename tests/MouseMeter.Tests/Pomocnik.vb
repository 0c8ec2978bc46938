Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Text.RegularExpressions
Imports System.Threading

''' <summary>
''' Shared test helpers: the program on an STA thread under pl-PL (as it runs), the registry,
''' answers to modal boxes, and the built program started as its own process under Xvfb.
''' </summary>
Module Pomocnik
    Public Const Tytuł As String = "MouseMeter"

    ''' <summary>Runs the body on an STA thread under pl-PL and rethrows what it threw.</summary>
    Public Sub NaWątkuSTA(ciało As Action)
        Dim błąd As Exception = Nothing
        Dim wątek As New Thread(Sub()
                                    Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pl-PL")
                                    Try
                                        ciało()
                                    Catch ex As Exception
                                        błąd = ex
                                    End Try
                                End Sub)
        wątek.SetApartmentState(ApartmentState.STA)
        wątek.Start()
        Assert.True(wątek.Join(TimeSpan.FromSeconds(60)), "Test nie skończył się w 60 s.")
        If błąd IsNot Nothing Then ExceptionDispatchInfo.Capture(błąd).Throw()
    End Sub

    ''' <summary>
    ''' Starts the program as it starts itself, through frmMouse.Main, after removing all settings
    ''' unless a later run is wanted. Once Load has ended, the test runs inside the program's message
    ''' loop; then the form is disposed, which ends Main.
    ''' </summary>
    Public Sub ZFormularzem(test As Action(Of MouseMeter.frmMouse), Optional pierwszeUruchomienie As Boolean = True)
        NaWątkuSTA(Sub()
                       If pierwszeUruchomienie Then UsuńUstawienia()
                       Dim f = Global.MouseMeter.My.MyProject.Forms.frmMouse
                       Dim błąd As Exception = Nothing
                       Dim zegar As New Windows.Forms.Timer With {.Interval = 100}
                       AddHandler zegar.Tick, Sub()
                                                  If Not f.Start_F Then Return
                                                  zegar.Stop()
                                                  Try
                                                      test(f)
                                                  Catch ex As Exception
                                                      błąd = ex
                                                  End Try
                                                  f.Dispose()
                                              End Sub
                       zegar.Start()
                       MouseMeter.frmMouse.Main()
                       If błąd IsNot Nothing Then ExceptionDispatchInfo.Capture(błąd).Throw()
                   End Sub)
    End Sub

    Public Sub UsuńUstawienia()
        Using klucz = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\VB and VBA Program Settings\" & Tytuł & "\Ustawienia")
            For Each nazwa In klucz.GetValueNames()
                klucz.DeleteValue(nazwa)
            Next
        End Using
    End Sub

    Public Function Ustawienie(nazwa As String) As String
        Return GetSetting(Tytuł, "Ustawienia", nazwa, Nothing)
    End Function

    ''' <summary>Calls a private handler that no control can raise, such as tmrMouse_Tick.</summary>
    Public Sub Wywołaj(f As MouseMeter.frmMouse, nazwa As String, Optional e As EventArgs = Nothing)
        f.GetType().GetMethod(nazwa, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Answers the next modal boxes on this thread from a timer, the newest first, clicking the
    ''' buttons with the given texts in turn; plik, when given, goes into the first box's file name
    ''' field. The list receives each answered box's caption.
    ''' </summary>
    Public Function Odpowiedz(przyciski As String(), Optional plik As String = Nothing, Optional podpisy As List(Of String) = Nothing) As List(Of String)
        podpisy = If(podpisy, New List(Of String))
        Dim zegar As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler zegar.Tick, Sub()
                                   Dim okno = Application.OpenForms.OfType(Of Form).LastOrDefault(Function(o) Not TypeOf o Is MouseMeter.frmMouse)
                                   If okno Is Nothing Then Return
                                   zegar.Stop()
                                   If plik IsNot Nothing Then okno.Controls.OfType(Of ComboBox).First(Function(c) c.Text.EndsWith(".Reg")).Text = plik
                                   podpisy.Add(okno.Text)
                                   ' The click may open the next box inside this handler, where this timer no longer ticks.
                                   If przyciski.Length > 1 Then Odpowiedz(przyciski.Skip(1).ToArray(), Nothing, podpisy)
                                   okno.Controls.OfType(Of Button).First(Function(b) b.Text = przyciski(0)).PerformClick()
                               End Sub
        zegar.Start()
        Return podpisy
    End Function

    ''' <summary>Runs a program on the test's display and returns what it printed.</summary>
    Public Function Wyjście(program As String, argumenty As String) As String
        Dim p = Process.Start(New ProcessStartInfo(program, argumenty) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim wynik = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return wynik.Trim()
    End Function

    Public Function Xdotool(argumenty As String) As String
        Return Wyjście("xdotool", argumenty)
    End Function

    ''' <summary>Waits up to the given seconds for the condition and tells whether it came true.</summary>
    Public Function Czekaj(warunek As Func(Of Boolean), Optional sekundy As Integer = 20) As Boolean
        For i = 1 To sekundy * 5
            If warunek() Then Return True
            Thread.Sleep(200)
        Next
        Return False
    End Function

    ''' <summary>A system tray: trayer's panel at the top left, as wide as its icons (2 px when empty).</summary>
    Public Function UruchomZasobnik() As Process
        Return Process.Start("trayer", "--edge top --align left --widthtype request --height 24")
    End Function

    Public Function SzerokośćPanelu(panel As String) As Integer
        Return CInt(Regex.Match(Xdotool("getwindowgeometry " & panel), "Geometry: (\d+)x").Groups(1).Value)
    End Function

    ''' <summary>The id of the button with the given text among a window's children (xwininfo's tree).</summary>
    Public Function PrzyciskOkna(okno As String, tekst As String) As String
        Return Regex.Match(Wyjście("xwininfo", "-tree -id " & okno), "(0x[0-9a-f]+) """ & tekst & """:").Groups(1).Value
    End Function

    ''' <summary>
    ''' The text painted in a window, read off the screen with tesseract: Mono draws a message box's
    ''' text itself, in no window of its own. Line breaks come back as spaces.
    ''' </summary>
    Public Function TekstOkna(okno As String) As String
        Dim g = Regex.Match(Xdotool("getwindowgeometry " & okno), "Position: (\d+),(\d+).*Geometry: (\d+)x(\d+)", RegexOptions.Singleline).Groups
        Dim plik = Path.Combine(NowyKatalog(), "okno.png")
        Using obraz As New Bitmap(CInt(g(3).Value), CInt(g(4).Value)), grafika = Graphics.FromImage(obraz)
            grafika.CopyFromScreen(CInt(g(1).Value), CInt(g(2).Value), 0, 0, obraz.Size)
            obraz.Save(plik, Imaging.ImageFormat.Png)
        End Using
        Return Regex.Replace(Wyjście("tesseract", """" & plik & """ stdout -l pol"), "\s+", " ")
    End Function

    ''' <summary>Ends a process that a test started if it still runs, throwing nothing that would hide a failed assertion.</summary>
    Public Sub Zakończ(p As Process)
        Try
            If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill()
            p?.WaitForExit(5000)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Waits up to 20 s for a shown X window whose name matches, and returns its id.</summary>
    Public Function CzekajNaOkno(nazwa As String) As String
        Dim okna = ""
        If Czekaj(Function()
                      okna = Xdotool("search --onlyvisible --name """ & nazwa & """")
                      Return okna <> ""
                  End Function) Then Return okna.Split(CChar(vbLf))(0)
        Throw New TimeoutException("Nie ma okna " & nazwa)
    End Function

    Public Function NowyKatalog() As String
        Dim katalog = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(katalog)
        Return katalog
    End Function

    ''' <summary>
    ''' Starts the built program in its own process as run.sh does: through the Mono runtime copied
    ''' under the program's name beside MouseMeter.exe, with HOME (Mono's registry, holding the Run
    ''' key as on Windows) and TEMP in dom, pl_PL.UTF-8 and MONO_IOMAP=all.
    ''' </summary>
    Public Function UruchomProgram(dom As String) As Process
        Dim katalog = AppDomain.CurrentDomain.BaseDirectory
        Dim runtime = Path.Combine(katalog, "MouseMeter")
        Process.Start("cp", "-u /usr/bin/mono """ & runtime & """").WaitForExit()
        Directory.CreateDirectory(Path.Combine(dom, ".mono/registry/CurrentUser/software/microsoft/windows/currentversion/run"))
        Dim start As New ProcessStartInfo(runtime, """" & Path.Combine(katalog, "MouseMeter.exe") & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("HOME") = dom
        start.EnvironmentVariables("TEMP") = dom
        start.EnvironmentVariables("LANG") = "pl_PL.UTF-8"
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(start)
    End Function

    Private Function PlikUstawień(dom As String) As String
        Return Path.Combine(dom, ".mono/registry/CurrentUser/software/vb and vba program settings/mousemeter/ustawienia/values.xml")
    End Function

    ''' <summary>
    ''' Waits up to 30 s until the program in its own process has saved its settings, which its Load
    ''' does.
    ''' </summary>
    Public Sub CzekajNaUstawienia(dom As String)
        If Czekaj(Function() File.Exists(PlikUstawień(dom)), 30) Then Return
        Throw New TimeoutException("Program nie zapisał ustawień.")
    End Sub

    ''' <summary>Reads a value that the program saved in its own HOME (Mono keeps a key's values in values.xml).</summary>
    Public Function UstawienieProgramu(dom As String, nazwa As String) As String
        Return XDocument.Load(PlikUstawień(dom)).Root.Elements("value").Where(Function(v) v.@name = nazwa).Select(Function(v) v.Value).FirstOrDefault()
    End Function
End Module
