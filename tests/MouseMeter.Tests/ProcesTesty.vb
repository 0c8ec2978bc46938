''' <summary>
''' The jobs that end the program's process, run on the built program started as its own process
''' under the test's display and driven from outside with xdotool.
''' </summary>
Public Class ProcesTesty

    <Fact>
    Public Sub DrugaKopia_OstrzegaIKończySię()
        Dim dom = NowyKatalog()
        Dim pierwsza = UruchomProgram(dom)
        Try
            CzekajNaUstawienia(dom)
            Dim druga = UruchomProgram(dom)
            CzekajNaOkno("^Program jest ju")
            Xdotool("mousemove --window " & CzekajNaOkno("^OK$") & " 5 5 click 1")
            Assert.True(druga.WaitForExit(20000))
            Assert.False(pierwsza.HasExited)
        Finally
            pierwsza.Kill()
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
        Dim zasobnik = Process.Start("trayer", "--edge top --align left --widthtype request --height 24")
        Dim program As Process = Nothing
        Try
            Dim panel = CzekajNaOkno("^panel$")
            Xdotool("mousemove 300 300")
            program = UruchomProgram(dom)
            ' The panel is 2 px wide until the program's icon docks in it.
            For i = 1 To 100
                If Not Xdotool("getwindowgeometry " & panel).Contains("Geometry: 2x") Then Exit For
                Threading.Thread.Sleep(200)
            Next
            CzekajNaUstawienia(dom)
            Xdotool("mousemove 600 300")
            Threading.Thread.Sleep(500)
            Xdotool("mousemove 13 12 click 3")
            Threading.Thread.Sleep(700)
            Xdotool("key Up Return")
            Assert.True(program.WaitForExit(20000))
            Assert.Contains("Geometry: 2x", Xdotool("getwindowgeometry " & panel))
            Assert.True(CLng(UstawienieProgramu(dom, "Przebieg_Px")) >= 300)
        Finally
            If program IsNot Nothing AndAlso Not program.HasExited Then program.Kill()
            zasobnik.Kill()
        End Try
    End Sub
End Class
