Imports System.IO
Imports MouseMeter

''' <summary>
''' The jobs of frmMouse driven in this process through the real form and its controls, with the
''' results read from the registry values that SaveSetting writes, the labels and the files.
''' </summary>
Public Class FormularzTesty

    ''' <summary>Today's date as the program stores and shows it under pl-PL.</summary>
    Private Shared ReadOnly Dziś As String = Today.ToString("dd.MM.yyyy")

    ''' <summary>
    ''' Opens the per-user Run key with write access, so that tests can both set and delete the
    ''' program's entry; every call opens a fresh key object.
    ''' </summary>
    Private Shared Function Autostart() As Microsoft.Win32.RegistryKey
        Return Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
    End Function

    <Fact>
    Public Sub Start_PierwszeUruchomienieZapisujeDomyślne_KolejneJeOdczytuje()
        ' DeleteValue with False throws nothing when there is no entry, so the first run starts
        ' with no autostart either way.
        Autostart().DeleteValue(Tytuł, False)
        ' First run: ZFormularzem clears the settings key before Main, so every value read below
        ' must have been written by the form's Load.
        ZFormularzem(Sub(f)
                         Assert.Equal(FormWindowState.Minimized, f.WindowState)
                         Assert.False(f.ShowInTaskbar)
                         ' Both size lists must hold the same sizes.
                         For Each lista In {f.ComboBox1, f.ComboBox2}
                             ' Range(200, 1801) yields 200 to 2000; divided by 10 and formatted
                             ' invariantly, these become "20.0" to "200.0" in steps of 0.1.
                             ' Take(1801) compares only that many leading items.
                             Assert.Equal(Enumerable.Range(200, 1801).Select(Function(d) (d / 10).ToString("0.0", Globalization.CultureInfo.InvariantCulture)), lista.Items.Cast(Of String).Take(1801))
                         Next
                         ' Each entry is "name=value" and no value holds "=", so Split gives
                         ' exactly two parts.
                         For Each nazwa_wartość In {"Wynik=4", "Szerokość Ekranu=37.7", "Wysokość Ekranu=30.1", "Przebieg_Px=0", "Przebieg_Cm=0", "Start Pomiaru=" & Dziś, "Form_X=200", "Form_Y=200"}
                             Dim para = nazwa_wartość.Split("="c)
                             Assert.Equal(para(1), Ustawienie(para(0)))
                         Next
                         Assert.True(f.RadioButton5.Checked)
                         Assert.Equal("37.7", f.ComboBox1.Text)
                         Assert.Equal("Od dnia - " & Dziś & " - kursor myszy przebył:", f.Label4.Text)
                         Assert.False(f.AutostartToolStripMenuItem.Checked)
                         ' Right is X plus Width, so with several screens the scale uses the last
                         ' screen's far edge, not one screen's width.
                         Dim ekran = Screen.AllScreens.Last().Bounds
                         ' The scale is centimetres per pixel: on a last screen spanning 0 to
                         ' 1920, 37.7 / 1920 gives about 0.0196.
                         Assert.Equal(37.7 / ekran.Right, f.Ekran_X_Dz)
                         Assert.Equal(30.1 / ekran.Bottom, f.Ekran_Y_Dz)
                         ' And evaluates both timers, so the assertion fails if either one is
                         ' stopped.
                         Assert.True(f.tmrMouse.Enabled And f.tmrRejestr.Enabled)
                     End Sub)

        ' Second run: these values are stored before Main and kept, since pierwszeUruchomienie is
        ' False.
        For Each nazwa_wartość In {"Wynik=2", "Szerokość Ekranu=50.5", "Wysokość Ekranu=40.2", "Przebieg_Px=99", "Przebieg_Cm=1234.56", "Start Pomiaru=01.02.2020", "Form_X=10", "Form_Y=20"}
            Dim para = nazwa_wartość.Split("="c)
            SaveSetting(Tytuł, "Ustawienia", para(0), para(1))
        Next
        ' The Run value is not the executable's full path, yet the menu item is expected checked,
        ' so only an entry under the title is required.
        Autostart().SetValue(Tytuł, "MouseMeter.exe")
        ZFormularzem(Sub(f)
                         Assert.True(f.RadioButton3.Checked)
                         Assert.Equal("50.5", f.ComboBox1.Text)
                         Assert.Equal("40.2", f.ComboBox2.Text)
                         Assert.Equal(50.5 / Screen.AllScreens.Last().Bounds.Right, f.Ekran_X_Dz)
                         Assert.Equal(99, f.Przebieg_Px)
                         Assert.Equal({10, 20}, {f.Pozycja_X, f.Pozycja_Y})
                         ' Przebieg_Cm 1234.56 in unit 2 is expected with one decimal, grouped by
                         ' threes and with a comma, as 1 234,5 rather than a rounded 1 234,6.
                         Assert.Equal("1 234,5 cm", f.Label3.Text)
                         Assert.Equal("Od dnia - 01.02.2020 - kursor myszy przebył:", f.Label4.Text)
                         Assert.True(f.AutostartToolStripMenuItem.Checked)
                     End Sub, pierwszeUruchomienie:=False)
    End Sub

    ''' <summary>Moves the real pointer (GetCursorPos reads it) and lets tmrMouse take one sample.
    ''' The tests stop the form's own timer first and start with the pointer still.</summary>
    Private Shared Sub Próbka(f As frmMouse, x As Integer, y As Integer)
        ' xdotool moves the X pointer, which the tick reads back as the current position.
        Xdotool("mousemove " & x & " " & y)
        ' Invoked through reflection because the timer is stopped; each call is one sample.
        Wywołaj(f, "tmrMouse_Tick")
    End Sub

    <Fact>
    Public Sub Pomiar_DodajeDrogęKursoraIJąPokazuje()
        ' The pointer is parked at the first sample's point before the form starts, so ticks of
        ' the form's own timer before it is stopped see no move.
        Xdotool("mousemove 100 100")
        ZFormularzem(Sub(f)
                         ' Only Próbka's samples may count from here on.
                         f.tmrMouse.Enabled = False
                         f.RadioButton1.Checked = True
                         Próbka(f, 100, 100)
                         ' A 1000 px move along X alone adds 1000 px, and 1000 times the X scale
                         ' in centimetres.
                         Próbka(f, 1100, 100)
                         Assert.Equal(1000, f.Przebieg_Px)
                         Assert.Equal(1000 * f.Ekran_X_Dz, f.Przebieg_Cm, 9)
                         ' The unit was set to px above, so the total shows with no decimals and a
                         ' space between thousands.
                         Assert.Equal("1 000 px", f.Label3.Text)
                         Assert.Equal(f.Label3.Text, f.NotifyIcon1.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Pomiar_Reguły()
        Xdotool("mousemove 500 500")
        ZFormularzem(Sub(f)
                         f.tmrMouse.Enabled = False
                         ' The first tick only takes the position.
                         Próbka(f, 500, 500)
                         Assert.Equal(0, f.Przebieg_Px)
                         ' One axis: the absolute difference times that axis's scale.
                         Próbka(f, 500, 380)
                         ' Moving from 500,500 to 500,380 gives |dy| = 120 px, scaled by Y only.
                         Assert.Equal(120, f.Przebieg_Px)
                         Assert.Equal(120 * f.Ekran_Y_Dz, f.Przebieg_Cm, 9)
                         ' Moving from 500,380 to 440,380 adds |dx| = 60, making 180 px in total,
                         ' and adds 60 times the X scale to the centimetres.
                         Próbka(f, 440, 380)
                         Assert.Equal(180, f.Przebieg_Px)
                         Assert.Equal(120 * f.Ekran_Y_Dz + 60 * f.Ekran_X_Dz, f.Przebieg_Cm, 9)
                         ' Both axes: the straight line times the averaged scale.
                         f.Przebieg_Px = 0
                         f.Przebieg_Cm = 0
                         ' dx = 30 and dy = 40, so the straight line is √(900 + 1600) = 50 px,
                         ' scaled by the mean of the two scales.
                         Próbka(f, 470, 420)
                         Assert.Equal(50, f.Przebieg_Px)
                         Assert.Equal(50 * (f.Ekran_X_Dz + f.Ekran_Y_Dz) / 2, f.Przebieg_Cm, 9)
                         ' No move adds nothing.
                         Próbka(f, 470, 420)
                         Assert.Equal(50, f.Przebieg_Px)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Jednostka_ZapisujeWynikIPokazujeSumęWKażdejJednostce()
        ZFormularzem(Sub(f)
                         ' The totals are set without a tick, so each radio change alone must
                         ' redraw the label.
                         f.Przebieg_Px = 1234567
                         f.Przebieg_Cm = 3456789.123
                         ' Each case gives the radio button, its stored index and the expected
                         ' text. Digits are cut rather than rounded: 3456789.123 / 2.54 =
                         ' 1360940.59… shows as 1 360 940,5, and 34.567891 km shows as 34,567.
                         Dim przypadki = {(f.RadioButton1, "0", "1 234 567 px"), (f.RadioButton2, "1", "1 360 940,5 cali"),
                                          (f.RadioButton3, "2", "3 456 789,1 cm"), (f.RadioButton4, "3", "34 567,89 m"),
                                          (f.RadioButton5, "4", "34,567 km")}
                         For Each p In przypadki
                             p.Item1.Checked = True
                             Assert.Equal(p.Item2, Ustawienie("Wynik"))
                             Assert.Equal(p.Item3, f.Label3.Text)
                             Assert.Equal(p.Item3, f.NotifyIcon1.Text)
                         Next
                     End Sub)
    End Sub

    <Fact>
    Public Sub Ustawienia_Reguły()
        ' The form is built directly on an STA thread without Main, so Load never runs.
        NaWątkuSTA(Sub()
                       ' Before Load ends, the handlers write nothing.
                       UsuńUstawienia()
                       ' The key was emptied just before, so any Wynik value here could only come
                       ' from the radio handler.
                       Using f As New frmMouse
                           f.RadioButton3.Checked = True
                           Assert.Equal("", Ustawienie("Wynik"))
                       End Using
                   End Sub)
        ' A stored unit outside 0-4 leaves the unit as it was.
        SaveSetting(Tytuł, "Ustawienia", "Wynik", "7")
        ' The stored 7 is kept; the test expects no unit object, the designer's first radio button
        ' and the label's initial text.
        ZFormularzem(Sub(f)
                         Assert.Null(f.Units)
                         Assert.True(f.RadioButton1.Checked)
                         Assert.Equal("WYNIK", f.Label3.Text)
                     End Sub, pierwszeUruchomienie:=False)
    End Sub

    <Fact>
    Public Sub RozmiarEkranu_ZapisujeWybraneRozmiary_NiezmienionyNicNiePisze()
        ZFormularzem(Sub(f)
                         ' FindString gives the index of the first item that starts with the text;
                         ' changing the selection is what stores the value.
                         f.ComboBox1.SelectedIndex = f.ComboBox1.FindString("50.5")
                         f.ComboBox2.SelectedIndex = f.ComboBox2.FindString("40.2")
                         Assert.Equal("50.5", Ustawienie("Szerokość Ekranu"))
                         Assert.Equal("40.2", Ustawienie("Wysokość Ekranu"))
                         Assert.Equal({50.5, 40.2}, {f.Ekran_X_Cm, f.Ekran_Y_Cm})
                         ' The scale follows the new size at once.
                         Dim ekran = Screen.AllScreens.Last().Bounds
                         Assert.Equal({50.5 / ekran.Right, 40.2 / ekran.Bottom}, {f.Ekran_X_Dz, f.Ekran_Y_Dz})
                         ' The stored width is removed and the field is preset to 60, so selecting
                         ' "60.0" below changes nothing; an empty read-back shows nothing was
                         ' written.
                         DeleteSetting(Tytuł, "Ustawienia", "Szerokość Ekranu")
                         f.Ekran_X_Cm = 60
                         f.ComboBox1.SelectedIndex = f.ComboBox1.FindString("60.0")
                         Assert.Equal("", Ustawienie("Szerokość Ekranu"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub Autozapis_ZapisujeLicznikiIPozycjęTylkoGdyOknoNormalne()
        ZFormularzem(Sub(f)
                         ' The form starts minimized, so the timer tick must save both totals and
                         ' leave Form_X at 200 despite Left = 5.
                         f.Przebieg_Px = 1234
                         f.Przebieg_Cm = 56.5
                         f.Left = 5
                         Wywołaj(f, "tmrRejestr_Tick")
                         Assert.Equal({"1234", "56.5", "200"}, {Ustawienie("Przebieg_Px"), Ustawienie("Przebieg_Cm"), Ustawienie("Form_X")})
                         ' Once the form is shown in the Normal state, the next tick saves its
                         ' location as well.
                         f.OtwórzToolStripMenuItem.PerformClick()
                         f.Location = New Point(321, 123)
                         Wywołaj(f, "tmrRejestr_Tick")
                         Assert.Equal({"321", "123"}, {Ustawienie("Form_X"), Ustawienie("Form_Y")})
                         Assert.True(f.tmrMouse.Enabled)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Zasobnik_DwuklikIMenuPokazująIUkrywająOkno()
        ' Left button, two clicks, at 0,0, as a tray double-click.
        Dim dwuklik = Sub(f As frmMouse) Wywołaj(f, "NotifyIcon1_MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Dim menu = Sub(f As frmMouse) f.OtwórzToolStripMenuItem.PerformClick()
        ' Both orders are run: show by double-click and hide by the menu, then the reverse. Each
        ' pass starts from fresh settings.
        For Each pokaż_ukryj In {(dwuklik, menu), (menu, dwuklik)}
            ZFormularzem(Sub(f)
                             ' Stored just before showing, so Left = 250 proves the show reads the
                             ' position from the settings.
                             SaveSetting(Tytuł, "Ustawienia", "Form_X", "250")
                             pokaż_ukryj.Item1(f)
                             Assert.True(f.Visible)
                             Assert.Equal(FormWindowState.Normal, f.WindowState)
                             Assert.Equal(250, f.Left)
                             Assert.Equal("Ukryj", f.OtwórzToolStripMenuItem.Text)
                             ' The hide step must save the current Left, 300, over the stored 250.
                             f.Left = 300
                             pokaż_ukryj.Item2(f)
                             Assert.False(f.Visible)
                             Assert.Equal("300", Ustawienie("Form_X"))
                             Assert.Equal("Pokaż", f.OtwórzToolStripMenuItem.Text)
                         End Sub)
        Next
    End Sub

    <Fact>
    Public Sub PrzyciskiUkryj_ZapisująLicznikiIPozycjęIChowająDoZasobnika()
        ' Two hide buttons, each on its own tab page.
        For Each przycisk As Func(Of frmMouse, Button) In {Function(f As frmMouse) f.Minimalizuj_1, Function(f As frmMouse) f.Minimalizuj_2}
            ZFormularzem(Sub(f)
                             Dim ukryj = przycisk(f)
                             ' PerformClick clicks only a button that can be selected, so the form
                             ' is shown and the button's tab chosen first.
                             f.OtwórzToolStripMenuItem.PerformClick()
                             f.TabControl1.SelectedTab = CType(ukryj.Parent, TabPage)
                             f.Przebieg_Px = 10
                             f.Left = 310
                             ukryj.PerformClick()
                             Assert.False(f.Visible)
                             Assert.Equal("Pokaż", f.OtwórzToolStripMenuItem.Text)
                             Assert.Equal({"10", "310"}, {Ustawienie("Przebieg_Px"), Ustawienie("Form_X")})
                         End Sub)
        Next
    End Sub

    <Fact>
    Public Sub Autostart_DodajeIUsuwaWpisRun()
        Autostart().DeleteValue(Tytuł, False)
        ZFormularzem(Sub(f)
                         ' The one box shown after the click is answered OK; Assert.Single checks
                         ' exactly one appeared.
                         Dim okna = Odpowiedz({"OK"})
                         f.AutostartToolStripMenuItem.PerformClick()
                         ' Enabling writes the running executable's full path under the title.
                         Assert.Equal(Application.ExecutablePath, Autostart().GetValue(Tytuł))
                         Assert.True(f.AutostartToolStripMenuItem.Checked)
                         Assert.Single(okna)
                         okna = Odpowiedz({"OK"})
                         f.AutostartToolStripMenuItem.PerformClick()
                         Assert.Null(Autostart().GetValue(Tytuł))
                         Assert.False(f.AutostartToolStripMenuItem.Checked)
                         Assert.Single(okna)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Zamknięcie_ZapisujeLiczniki()
        ZFormularzem(Sub(f)
                         f.Przebieg_Px = 77
                         f.Przebieg_Cm = 1.5
                         ' Closing must write both totals before the form goes; ZFormularzem then
                         ' disposes the already closed form.
                         f.Close()
                         Assert.Equal({"77", "1.5"}, {Ustawienie("Przebieg_Px"), Ustawienie("Przebieg_Cm")})
                     End Sub)
    End Sub

    ''' <summary>Shows the form and its "Ustawienia" page, as the user does before EKSPORT or RESET.</summary>
    Private Shared Sub PokażUstawienia(f As frmMouse)
        f.OtwórzToolStripMenuItem.PerformClick()
        f.TabControl1.SelectedTab = f.TabPage2
    End Sub

    ''' <summary>
    ''' Under pl-PL the date has dots between day, month and year.
    ''' </summary>
    Private Shared ReadOnly PlikWTemp As String = Path.Combine(Environ("TEMP"), "Mouse_Recorder_" & Dziś & ".Reg")

    <Fact>
    Public Sub Eksport_ZapisujePlikRegZastępującIstniejący()
        Dim cel = Path.Combine(NowyKatalog(), "kopia.Reg")
        ' An existing file at the target must be replaced, not appended to.
        File.WriteAllText(cel, "stary plik")
        ZFormularzem(Sub(f)
                         PokażUstawienia(f)
                         ' The Save dialog gets the target path and is saved; then the
                         ' confirmation box is answered OK.
                         Dim okna = Odpowiedz({"Save", "OK"}, cel)
                         f.Eksport.PerformClick()
                         Assert.Equal(2, okna.Count)
                     End Sub)
        Dim linie = File.ReadAllLines(cel)
        Assert.Equal({"Windows Registry Editor Version 5.00", ""}, linie.Take(2))
        ' Compared ignoring case, since only the key's path matters.
        Assert.Equal("[HKEY_CURRENT_USER\SOFTWARE\VB And VBA Program Settings\MouseMeter\Ustawienia]", linie(2), ignoreCase:=True)
        ' Sorted ordinally because the order of the values in the file is not fixed; the expected
        ' values are the first-run defaults.
        Assert.Equal({"""Form_X""=""200""", """Form_Y""=""200""", """Przebieg_Cm""=""0""", """Przebieg_Px""=""0""",
                      """Start Pomiaru""=""" & Dziś & """", """Szerokość Ekranu""=""37.7""",
                      """Wynik""=""4""", """Wysokość Ekranu""=""30.1"""}, linie.Skip(3).OrderBy(Function(l) l, StringComparer.Ordinal))
        ' After a saved export, no copy may remain in TEMP.
        Assert.False(File.Exists(PlikWTemp))
    End Sub

    ''' <summary>The file name holds today's date in the culture's short format, with any slash as a dash.</summary>
    <Fact>
    Public Sub Eksport_AnulujZostawiaPlikWTemp()
        ' en-US's short date uses slashes, which the file name must carry as dashes.
        For Each kultura_plik In {("pl-PL", PlikWTemp), ("en-US", Path.Combine(Environ("TEMP"), "Mouse_Recorder_" & Today.ToString("M-d-yyyy") & ".Reg"))}
            File.Delete(kultura_plik.Item2)
            ZFormularzem(Sub(f)
                             ' Set inside the test because NaWątkuSTA sets pl-PL when the thread
                             ' starts.
                             Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(kultura_plik.Item1)
                             PokażUstawienia(f)
                             ' Cancelling the Save dialog must still leave the written file in
                             ' TEMP.
                             Odpowiedz({"Cancel"})
                             f.Eksport.PerformClick()
                         End Sub)
            Assert.Contains("""Wynik""=""4""", File.ReadAllLines(kultura_plik.Item2))
        Next
    End Sub

    <Fact>
    Public Sub Reset_OKZerujeLicznikiIDatę_AnulujNicNieZmienia()
        ZFormularzem(Sub(f)
                         PokażUstawienia(f)
                         SaveSetting(Tytuł, "Ustawienia", "Start Pomiaru", "01.02.2020")
                         f.Przebieg_Px = 500
                         f.Przebieg_Cm = 12.5
                         ' Cancel must keep the totals and the stored start date.
                         Odpowiedz({"Cancel"})
                         f.Reset.PerformClick()
                         Assert.Equal({500.0, 12.5}, {f.Przebieg_Px, f.Przebieg_Cm})
                         Assert.Equal("01.02.2020", Ustawienie("Start Pomiaru"))
                         Dim okna = Odpowiedz({"OK"})
                         f.Reset.PerformClick()
                         Assert.Single(okna)
                         ' OK zeros both totals, stores today as the new start and redraws both
                         ' labels in the default unit, km.
                         Assert.Equal({0.0, 0.0}, {f.Przebieg_Px, f.Przebieg_Cm})
                         Assert.Equal({"0", "0", Dziś}, {Ustawienie("Przebieg_Px"), Ustawienie("Przebieg_Cm"), Ustawienie("Start Pomiaru")})
                         Assert.Equal("0,0 km", f.Label3.Text)
                         Assert.Equal("Od dnia - " & Dziś & " - kursor myszy przebył:", f.Label4.Text)
                     End Sub)
    End Sub

    ''' <summary>
    ''' Process.Start of a URL always throws Win32Exception in Mono 6.8, so the test checks that each
    ''' link's handler sets the author's address as the link's data and hands it to Process.Start.
    ''' </summary>
    <Fact>
    Public Sub OdnośnikAutora_PrzekazujeAdresDoPowłoki()
        ZFormularzem(Sub(f)
                         For Each odnośnik In {f.LinkLabel1, f.LinkLabel2}
                             ' Reflection wraps what the handler throws in
                             ' TargetInvocationException; a stack trace through Process.Start
                             ' shows the handler got as far as that call.
                             Dim błąd = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Wywołaj(f, odnośnik.Name & "_LinkClicked", New LinkLabelLinkClickedEventArgs(odnośnik.Links(0))))
                             Assert.IsType(Of ComponentModel.Win32Exception)(błąd.InnerException)
                             Assert.Contains("System.Diagnostics.Process.Start", błąd.InnerException.StackTrace)
                             ' Read after the call, so the handler must have set the link data
                             ' before Process.Start.
                             Assert.Equal("http://www.widgetworks.example", odnośnik.Links(0).LinkData)
                         Next
                     End Sub)
    End Sub
End Class
