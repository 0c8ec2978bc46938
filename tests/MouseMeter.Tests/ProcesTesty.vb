''' <summary>
''' The jobs that end the program's process, run on the built program started as its own process
''' under the test's display and driven from outside with xdotool. Each test ends, in Finally, what
''' it started and what still runs, so that no copy is left to count as a running one.
''' </summary>
Public Class ProcesTesty

    ''' <summary>
    ''' The second copy warns in a box and, after OK, ends its form: its icon leaves trayer's panel
    ''' and the first copy goes on. Under Mono the second process itself, and at times its answered
    ''' box, may linger for a while, so the process's end is only waited for.
    ''' </summary>
    <Fact>
    Public Sub DrugaKopia_OstrzegaIKończySię()
        Dim dom = NowyKatalog()
        Dim zasobnik = UruchomZasobnik()
        Dim pierwsza As Process = Nothing, druga As Process = Nothing
        Try
            Dim panel = CzekajNaOkno("^panel$")
            pierwsza = UruchomProgram(dom)
            Assert.True(Czekaj(Function() SzerokośćPanelu(panel) > 2))
            CzekajNaUstawienia(dom)
            ' Mono raises Load a second time just after the first has saved the settings; if the
            ' second copy already ran then, the first copy's own check would find it too.
            Threading.Thread.Sleep(1000)
            Dim jednaIkona = SzerokośćPanelu(panel)
            druga = UruchomProgram(dom)
            ' xdotool's search matches no Polish letter in a window's name.
            Dim okno = CzekajNaOkno("^Program jest ju")
            Assert.Equal("Program jest już załączony.", Xdotool("getwindowname " & okno))
            Assert.Contains("Jest już uruchomiona inna kopia programu. Sprawdź w Zasobniku Systemowym - Tray'u.", TekstOkna(okno))
            Assert.True(Czekaj(Function() SzerokośćPanelu(panel) > jednaIkona), "Ikona drugiej kopii nie weszła do zasobnika.")
            Dim dwieIkony = SzerokośćPanelu(panel)
            Xdotool("mousemove --window " & PrzyciskOkna(okno, "OK") & " 5 5 click 1")
            Assert.True(Czekaj(Function() SzerokośćPanelu(panel) < dwieIkony), "Ikona drugiej kopii została w zasobniku.")
            Assert.False(pierwsza.HasExited)
            druga.WaitForExit(10000)
        Finally
            Zakończ(druga)
            Zakończ(pierwsza)
            Zakończ(zasobnik)
        End Try
    End Sub

    ''' <summary>
    ''' The tray item "Zakończ", reached as a user does: right-click on the icon in trayer's panel.
    ''' The "ZAKOŃCZ" button can't be reached from outside under Mono (its tab page gets no window
    ''' once the tray has shown the form), and End would end the test host in this process.
    ''' </summary>
    <Fact>
    Public Sub ZakończZZasobnika_ZapisujeLicznikiIKończy()
        Dim dom = NowyKatalog()
        Dim zasobnik = UruchomZasobnik()
        Dim program As Process = Nothing
        Try
            Dim panel = CzekajNaOkno("^panel$")
            Xdotool("mousemove 300 300")
            program = UruchomProgram(dom)
            ' The panel is 2 px wide until the program's icon docks in it.
            Assert.True(Czekaj(Function() SzerokośćPanelu(panel) > 2))
            CzekajNaUstawienia(dom)
            Xdotool("mousemove 600 300")
            Threading.Thread.Sleep(500)
            Xdotool("mousemove 13 12 click 3")
            Threading.Thread.Sleep(700)
            Xdotool("key Up Return")
            Assert.True(program.WaitForExit(20000))
            Assert.Equal(2, SzerokośćPanelu(panel))
            Assert.True(CLng(UstawienieProgramu(dom, "Przebieg_Px")) >= 300)
        Finally
            Zakończ(program)
            Zakończ(zasobnik)
        End Try
    End Sub
End Class
