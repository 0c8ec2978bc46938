Option Explicit On 

Imports System.IO
Imports Microsoft.Win32

Public Class frmMouse

    '=============================================================================
    'WIN API DECLARATIONS
    '=============================================================================
    'Retrieve the coordinates of the mouse cursor in screen coordinates.
    Public Declare Function GetCursorPos Lib "user32" (ByRef lpPoint As Point) As Long


    ''' <summary>
    ''' Physical screen size in cm as entered by the user; the Px pair holds the pixel span it
    ''' covers.
    ''' </summary>
    Public Ekran_X_Cm As Double
    Public Ekran_Y_Cm As Double
    Public Ekran_X_Px As Long
    Public Ekran_Y_Px As Long

    Public Ekran_X_Za As Double
    Public Ekran_Y_Za As Double

    ''' <summary>
    ''' Centimetres per pixel, computed in frmMouse_Load from the pairs above and again when a size
    ''' is chosen in its list.
    ''' </summary>
    Public Ekran_X_Dz As Double
    Public Ekran_Y_Dz As Double

    ''' <summary>
    ''' Cursor position from the previous tick. The X value doubles as the "no sample yet" marker.
    ''' </summary>
    Public Mouse_X_Tmp As Double
    Public Mouse_Y_Tmp As Double

    ''' <summary>
    ''' Running totals in pixels and in centimetres. They are saved to the registry and restored at
    ''' start.
    ''' </summary>
    Public Przebieg_Px As Long
    Public Przebieg_Cm As Double
    Public Units As String
    ''' <summary>
    ''' False until the end of frmMouse_Load. The radio and combo handlers ignore events while it is
    ''' False, so the selections made while loading settings are not written back to the registry.
    ''' </summary>
    Public Start_F As Boolean

    Public Pozycja_X As Long
    Public Pozycja_Y As Long

    ' Main
    <STAThread()> _
    Public Shared Sub Main()
        ' Runs the Visual Basic default instance of the form.
        System.Windows.Forms.Application.Run(frmMouse)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        System.Windows.Forms.Application.EnableVisualStyles()
    End Sub

    Private Sub frmMouse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Minimized
        ShowInTaskbar = False
        Me.Hide()

        ' Counts processes with the same name as this one; more than one means another copy is
        ' running. Application.Exit only requests shutdown, so the rest of frmMouse_Load still
        ' runs after it.
        CheckForExistingInstance()
        ' The combo boxes must be filled before Wczytaj_Ustawienia, which selects the stored sizes
        ' in them with FindString.
        Wypełnij_Pola_ComboBox()
        Wczytaj_Ustawienia()

        ' Pobiera liczbę monitorów
        Dim ile_monitorow As Long
        ' With several monitors the user enters their combined size (see Label9's text). The pixel
        ' span is taken from the right and bottom edges of the last entry in AllScreens.
        ile_monitorow = Screen.AllScreens.Length
        ' Pobiera wymiary obszaru odniesienia (skrajna prawa) ostatniego monitora
        ' Uwaga - najnowszy (Vista) pracuje od prawej do lewej! 
        Ekran_X_Px = Screen.AllScreens(ile_monitorow - 1).Bounds.Right
        Ekran_Y_Px = Screen.AllScreens(ile_monitorow - 1).Bounds.Bottom

        ' Ile ma cm jeden pixel po szerokości i długości
        Ekran_X_Dz = Ekran_X_Cm / Ekran_X_Px
        Ekran_Y_Dz = Ekran_Y_Cm / Ekran_Y_Px

        ' Inicjalizuje zmienną 
        Mouse_X_Tmp = -32768
        Mouse_Y_Tmp = 0

        ' Załącza zegary
        tmrMouse.Enabled = True
        tmrRejestr.Enabled = True
        ' Zamyka start
        Start_F = True
    End Sub

    ''' <summary>
    ''' Saves the counters when the form closes through the normal close path. The End-based exits
    ''' never reach this event. Before the end of frmMouse_Load, as when a second copy exits from
    ''' CheckForExistingInstance, the counters are not read yet and nothing is saved.
    ''' </summary>
    Private Sub frmMouse_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not Start_F Then Exit Sub
        ' Zapisuje zmierzoną odległość w rejestrze - do Windows
        ' Zapisuje rozmiary ekranu
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Px", Trim(Str(Przebieg_Px)))
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Cm", Trim(Str(Przebieg_Cm)))
    End Sub

    ''' <summary>
    ''' Fills both size lists with 20.0 to 200.0 cm in 0.1 steps. The running sum of 0.1 picks up
    ''' binary rounding error, which can fall just below a step (75.8999...), so each value is
    ''' rounded to one decimal before Str. A whole number such as "20" gets ".0" added.
    ''' </summary>
    Private Sub Wypełnij_Pola_ComboBox()
        Dim i As Double
        Dim tmp, ttmp As String
        Dim it As Long
        ' Wypełnia danymi ComboBoxy
        i = 20
        Do
            ' Pola szerokości monitora i wysokości monitora
            tmp = Trim(Str(Math.Round(i, 1)))
            If InStr(tmp, ".") = 0 Then tmp = tmp & ".0"
            it = InStr(tmp, ".")
            ttmp = Mid(tmp, 1, it - 1) & "." & Mid(tmp, it + 1, 1)

            ComboBox1.Items.Add(ttmp)
            ComboBox2.Items.Add(ttmp)
            i = i + 0.1
        Loop While i <= 200
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Pamięta tylko wtedy jak jest ZMIANA iNIE jest to start załączenia.
        If Start_F Then
            ' Skips the registry write when the value did not change.
            If Val(ComboBox1.Text) = Ekran_X_Cm Then
                Exit Sub
            End If
            ' Str writes and Val reads "." as the decimal separator on every locale, so stored
            ' sizes read back the same regardless of regional settings.
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Szerokość Ekranu", Trim(ComboBox1.Text))
            Ekran_X_Cm = Val(ComboBox1.Text)
            Ekran_X_Dz = Ekran_X_Cm / Ekran_X_Px
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Pamięta tylko wtedy jak jest ZMIANA i NIE jest to start załączenia.
        If Start_F Then
            If Val(ComboBox2.Text) = Ekran_Y_Cm Then
                Exit Sub
            End If
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Wysokość Ekranu", Trim(ComboBox2.Text))
            Ekran_Y_Cm = Val(ComboBox2.Text)
            Ekran_Y_Dz = Ekran_Y_Cm / Ekran_Y_Px
        End If
    End Sub

    Private Sub CheckForExistingInstance()
        ' Sprawdza czy program już nie jest uruchomiony
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            MessageBox.Show("Jest już uruchomiona inna kopia programu. Sprawdź w Zasobniku Systemowym - Tray'u.", "Program jest już załączony.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Application.Exit()
        End If
    End Sub

    Private Sub Wczytaj_Ustawienia()
        Dim i As Integer
        Dim ustawienie, wynik As String
        Dim Data As Date
        Dim Test_Registry As RegistryKey

        ' Tutaj wpisuje wartości domyślne, jeśli nie ma jeszcze przeniesionej do Rejestru wartości
        Test_Registry = Registry.CurrentUser.OpenSubKey("SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\RUN", True)
        ' GetValue returns Nothing when the value is absent, and VB compares Nothing to "" as
        ' equal. A missing entry therefore leaves the item unchecked.
        If Test_Registry.GetValue(My.Application.Info.Title) <> "" Then
            ' Oznacza automatyczne załączanie jako włączone
            AutostartToolStripMenuItem.Checked = True
        End If
        Test_Registry.Close()

        ' Sprawdza nazwę ustawianą 
        ustawienie = GetSetting(My.Application.Info.Title, "Ustawienia", "Wynik", "")

        ' Tutaj sprawdza co zapamiętuje w Rejestrze na temat użytych jednostek marowych przy pomiarach.
        ' Jak są puste pola - to tworzy - zakłada nowe pola przy pierwszym razie uruchomienia i je oznacza, 
        ' Jak są jakieś ustawienia - to je wczytuje do pamięci i pokazuje jako oryginalne
        If ustawienie = "" Then
            ' Uruchomienie pierwszy raz - wpisanie domyślnych danych do Rejestru
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Wynik", "4")
            ' Pomiary w kilometrach
            RadioButton5.Checked = True
            Units = " km"
            ' Ustawianie szerokości monitora
            Ekran_X_Cm = 37.7
            i = ComboBox1.FindString(Trim(Str(Ekran_X_Cm)))
            ComboBox1.SelectedIndex = i
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Szerokość Ekranu", Trim(Str(Ekran_X_Cm)))
            ' Ustawianie wysokości monitora
            Ekran_Y_Cm = 30.1
            i = ComboBox2.FindString(Trim(Str(Ekran_Y_Cm)))
            ComboBox2.SelectedIndex = i
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Wysokość Ekranu", Trim(Str(Ekran_Y_Cm)))
            ' Zmienne wyniki pomaru
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Px", "0")
            Przebieg_Px = 0
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Cm", "0")
            Przebieg_Cm = 0
            Label3.Text = "0,0 km"
            ' Wpisuje datę załączenia programu
            Data = Today()
            ' The date is stored as text in the current culture's format and parsed back the same
            ' way when settings load. It reads back only under a culture that can parse that text.
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Start Pomiaru", Data)
            Label4.Text = "Od dnia - " & Data & " - kursor myszy przebył:"
            ' Wpisywanie domyślnej pozycji okna (200,200)
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_X", "200")
            Pozycja_X = 200
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_Y", "200")
            Pozycja_Y = 200
        Else
            ' Czyta jakie są jednostki pomiaru
            ' Czyta uaktualnienie rozmiarów ekranu (ów) w ComboBoxach
            ' Czyta stan licznika CM i STAN LICZNIKA PX

            ' Czyta jakie są jednostki
            ' Pobiera ustawienie
            wynik = GetSetting(My.Application.Info.Title, "Ustawienia", "Wynik", "")

            ' "Wynik" holds the unit index: 0 px, 1 inches, 2 cm, 3 m, 4 km, matching the values
            ' the radio handlers save. A value outside 0–4 matches no Case and leaves Units and
            ' the radio buttons as they were.
            Select Case CByte(Val(wynik))
                Case 0
                    RadioButton1.Checked = True
                    Units = " px"
                Case 1
                    RadioButton2.Checked = True
                    Units = " cali"
                Case 2
                    RadioButton3.Checked = True
                    Units = " cm"
                Case 3
                    RadioButton4.Checked = True
                    Units = " m"
                Case 4
                    RadioButton5.Checked = True
                    Units = " km"
            End Select


            ' Odcztyuje rozmiar szerokości monitora
            ' Pobiera ustawienie
            ustawienie = GetSetting(My.Application.Info.Title, "Ustawienia", "Szerokość Ekranu", "")
            ' Uaktualnia dane w Etykiecie Opis w ComboBoxie
            i = ComboBox1.FindString(ustawienie)
            ComboBox1.SelectedIndex = i
            Ekran_X_Cm = Val(ustawienie)

            ' Odcztyuje rozmiar wysokości monitora
            ' Pobiera ustawienie
            ustawienie = GetSetting(My.Application.Info.Title, "Ustawienia", "Wysokość Ekranu", "")
            ' Uaktualnia dane w Etykiecie Opis w ComboBoxie
            i = ComboBox2.FindString(ustawienie)
            ComboBox2.SelectedIndex = i
            Ekran_Y_Cm = Val(ustawienie)

            ' Odcztyuje stan licznika PX
            ' Pobiera ustawienie
            ustawienie = GetSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Px", "")
            Przebieg_Px = Val(ustawienie)

            ' Odcztyuje stan licznika CM
            ' Pobiera ustawienie
            ustawienie = GetSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Cm", "")
            Przebieg_Cm = Val(ustawienie)

            ' Odcztyuje datę startu
            ' Pobiera ustawienie
            ustawienie = GetSetting(My.Application.Info.Title, "Ustawienia", "Start Pomiaru", "")
            Data = ustawienie

            ' Odcztyuje pozycje Form X i Y
            ' Pobiera ustawienie X
            ustawienie = GetSetting(My.Application.Info.Title, "Ustawienia", "Form_X", "")
            Pozycja_X = Val(ustawienie)
            ' Pobiera ustawienie Y
            ustawienie = GetSetting(My.Application.Info.Title, "Ustawienia", "Form_Y", "")
            Pozycja_Y = Val(ustawienie)

            ' Aktualizuje Label Start Pomiaru
            Label4.Text = "Od dnia - " & Data & " - kursor myszy przebył:"
            ' Aktualizuje wynik
            Call Wyswietl_Wynik()
        End If
    End Sub

    ''' <summary>
    ''' Writes the total to Label3 and the tray tooltip in the selected unit. Every unit except px
    ''' is derived from Przebieg_Cm. Digits are grouped in threes with spaces and a decimal comma,
    ''' and the fraction is cut, not rounded. For example, 123456.789 cm in metres is 1234.56789,
    ''' shown as "1 234,56 m".
    ''' </summary>
    Private Sub Wyswietl_Wynik()
        Dim il, i As Integer
        Dim bezpr_cyfr, bezpr_drugich As String
        Dim bezpr_pozycja As Long

        Dim Cyfr As String
        Dim Cyfrp As String
        Dim prefix As String

        Dim kopia_Cyfrp As Double

        'Co jest w tekście?
        prefix = ""

        ' Tutaj wyświetla jakie jest przebyta odległość z myszą w wybranych jednostkach

        Select Case Units
            ' Wyświetlanie w Pikselach
            Case " px"
                Cyfrp = Trim(Str(Przebieg_Px))
                ' Szybkie wpisywanie po trzy cyfry i Spacja przed nimi w systemie PL
                il = Len(Cyfrp)
                ' Dzieli na trójgłoski z odstępami
                Do While il >= 1
                    i = i + 1
                    prefix = Mid(Cyfrp, il, 1) & prefix
                    If i = 3 Then prefix = " " & prefix : i = 0
                    il = il - 1
                Loop
                Cyfr = prefix
                Label3.Text = prefix & Units
                NotifyIcon1.Text = prefix & Units
            Case " cali"
                ' One inch is 2.54 cm; one decimal is shown.
                kopia_Cyfrp = Przebieg_Cm / 2.54
                ' Symulacja przecinka w tym przypadku za pomocą dwóch pól bezpr_cyfr i bezp_drugich
                Cyfrp = Trim(Str(kopia_Cyfrp))
                ' Pozycja Punktu na bazie Pozycji Xs + 1. Jak za mało jest miejsc po przecinku to doklejam ZERA
                bezpr_pozycja = InStr(Cyfrp, ".")
                If bezpr_pozycja > 0 Then
                    ' Jest co najmniej 1 cyfra po przecinku.
                    bezpr_cyfr = Strings.Left(Cyfrp, bezpr_pozycja - 1)
                    bezpr_drugich = Strings.Right(Cyfrp, Len(Cyfrp) - bezpr_pozycja)
                    bezpr_drugich = bezpr_drugich & "0"
                    bezpr_drugich = Strings.Left(bezpr_drugich, 1)
                Else
                    ' Nie ma żadnej cyfry po przecinku lub nie ma przecinka
                    bezpr_cyfr = Cyfrp
                    bezpr_drugich = "0"
                End If
                ' Szybkie wpisywanie po trzy cyfry i Spacja przed nimi w systemie PL
                il = Len(bezpr_cyfr)
                ' Dzieli na trójgłoski z odstępami
                Do While il >= 1
                    i = i + 1
                    prefix = Mid(bezpr_cyfr, il, 1) & prefix
                    If i = 3 Then prefix = " " & prefix : i = 0
                    il = il - 1
                Loop
                bezpr_cyfr = prefix
                Cyfr = bezpr_cyfr & "," & bezpr_drugich
                Label3.Text = Cyfr & Units
                NotifyIcon1.Text = Cyfr & Units
            Case " cm"
                ' Symulacja przecinka w tym przypadku za pomocą dwóch pól bezpr_cyfr i bezp_drugich
                Cyfrp = Trim(Str(Przebieg_Cm))
                ' Pozycja Punktu na bazie Pozycji Xs + 1. Jak za mało jest miejsc po przecinku to doklejam ZERA
                bezpr_pozycja = InStr(Cyfrp, ".")
                If bezpr_pozycja > 0 Then
                    ' Jest co najmniej 1 cyfra po przecinku.
                    bezpr_cyfr = Strings.Left(Cyfrp, bezpr_pozycja - 1)
                    bezpr_drugich = Strings.Right(Cyfrp, Len(Cyfrp) - bezpr_pozycja)
                    bezpr_drugich = bezpr_drugich & "0"
                    bezpr_drugich = Strings.Left(bezpr_drugich, 1)
                Else
                    ' Nie ma żadnej cyfry po przecinku lub nie ma przecinka
                    bezpr_cyfr = Cyfrp
                    bezpr_drugich = "0"
                End If
                ' Szybkie wpisywanie po trzy cyfry i Spacja przed nimi w systemie PL
                il = Len(bezpr_cyfr)
                ' Dzieli na trójgłoski z odstępami
                Do While il >= 1
                    i = i + 1
                    prefix = Mid(bezpr_cyfr, il, 1) & prefix
                    If i = 3 Then prefix = " " & prefix : i = 0
                    il = il - 1
                Loop
                bezpr_cyfr = prefix
                Cyfr = bezpr_cyfr & "," & bezpr_drugich
                Label3.Text = Cyfr & Units
                NotifyIcon1.Text = Cyfr & Units
            Case " m"
                ' Two decimals are shown, i.e. whole centimetres. Less than 1 cm is shown as 0,00 m,
                ' since Str writes so small a value with an exponent.
                kopia_Cyfrp = Przebieg_Cm / 100
                If kopia_Cyfrp < 0.01 Then kopia_Cyfrp = 0
                ' Symulacja przecinka w tym przypadku za pomocą dwóch pól bezpr_cyfr i bezp_drugich
                Cyfrp = Trim(Str(kopia_Cyfrp))
                ' Pozycja Punktu na bazie Pozycji Xs + 1. Jak za mało jest miejsc po przecinku to doklejam ZERA
                bezpr_pozycja = InStr(Cyfrp, ".")
                If bezpr_pozycja > 0 Then
                    ' Jest co najmniej 1 cyfra po przecinku.
                    bezpr_cyfr = Strings.Left(Cyfrp, bezpr_pozycja - 1)
                    bezpr_drugich = Strings.Right(Cyfrp, Len(Cyfrp) - bezpr_pozycja)
                    bezpr_drugich = bezpr_drugich & "00"
                    bezpr_drugich = Strings.Left(bezpr_drugich, 2)
                Else
                    ' Nie ma żadnej cyfry po przecinku lub nie ma przecinka
                    bezpr_cyfr = Cyfrp
                    bezpr_drugich = "00"
                End If
                ' Szybkie wpisywanie po trzy cyfry i Spacja przed nimi w systemie PL
                il = Len(bezpr_cyfr)
                ' Dzieli na trójgłoski z odstępami
                Do While il >= 1
                    i = i + 1
                    prefix = Mid(bezpr_cyfr, il, 1) & prefix
                    If i = 3 Then prefix = " " & prefix : i = 0
                    il = il - 1
                Loop
                bezpr_cyfr = prefix
                Cyfr = bezpr_cyfr & "," & bezpr_drugich
                Label3.Text = Cyfr & Units
                NotifyIcon1.Text = Cyfr & Units
            Case " km"
                ' There are 100000 cm in a km, and three decimals are shown, i.e. whole metres.
                ' For example, 250000 cm shows "2,500 km". Less than 1 m is shown as 0,000 km, since
                ' Str writes so small a value with an exponent.
                kopia_Cyfrp = Przebieg_Cm / 100000
                If kopia_Cyfrp < 0.001 Then kopia_Cyfrp = 0
                ' Symulacja przecinka w tym przypadku za pomocą dwóch pól bezpr_cyfr i bezp_drugich
                Cyfrp = Trim(Str(kopia_Cyfrp))
                ' Pozycja Punktu na bazie Pozycji Xs + 1. Jak za mało jest miejsc po przecinku to doklejam ZERA
                bezpr_pozycja = InStr(Cyfrp, ".")
                If bezpr_pozycja > 0 Then
                    ' Jest co najmniej 1 cyfra po przecinku.
                    bezpr_cyfr = Strings.Left(Cyfrp, bezpr_pozycja - 1)
                    bezpr_drugich = Strings.Right(Cyfrp, Len(Cyfrp) - bezpr_pozycja)
                    bezpr_drugich = bezpr_drugich & "000"
                    bezpr_drugich = Strings.Left(bezpr_drugich, 3)
                Else
                    ' Nie ma żadnej cyfry po przecinku lub nie ma przecinka
                    bezpr_cyfr = Cyfrp
                    bezpr_drugich = "000"
                End If
                ' Szybkie wpisywanie po trzy cyfry i Spacja przed nimi w systemie PL
                il = Len(bezpr_cyfr)
                ' Dzieli na trójgłoski z odstępami
                Do While il >= 1
                    i = i + 1
                    prefix = Mid(bezpr_cyfr, il, 1) & prefix
                    If i = 3 Then prefix = " " & prefix : i = 0
                    il = il - 1
                Loop
                bezpr_cyfr = prefix
                Cyfr = bezpr_cyfr & "," & bezpr_drugich
                Label3.Text = Cyfr & Units
                NotifyIcon1.Text = Cyfr & Units
        End Select
    End Sub

    ''' <summary>
    ''' Saves the counters every 10 s (Interval 10000). An end that skips the exit handlers loses at
    ''' most about ten seconds of travel.
    ''' </summary>
    Private Sub tmrRejestr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRejestr.Tick
        ' Ten zegar pracuje na stosunkowo niskich obrotach. W celu wpisania Rejestru Lokalnego
        ' w częstotliwości dziesięciu sekund
        tmrMouse.Enabled = False

        ' Zapisuje wyniki rozdzielczości, przebiegu Ekranu.
        ' Zapisz zmierzony pomiar w rejestrze - do Windows
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Px", Trim(Str(Przebieg_Px)))
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Cm", Trim(Str(Przebieg_Cm)))

        ' ZAMYKAM OTRZYMYWANIE LICZEBNOSCI OKNA TYLKO WTEDY
        ' GDY JEST W POZYCJI NORMAL - A NIE MINIMALIZOWANY
        If WindowState = FormWindowState.Normal Then
            ' Pobiera dane o położeniu okna i zapisuje na temat pozycji Okna.
            ' Dzięki czemu przy ponownym załączeniu, okno pojawia się
            ' Tam, gdzie zostało przestawione - zapamiętuje to np. w Windows-7
            Pozycja_X = Me.Left
            Pozycja_Y = Me.Top

            SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_X", Trim(Str(Pozycja_X)))
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_Y", Trim(Str(Pozycja_Y)))
        End If
        ' Tylko gdy normalnej pozycji Okna

        tmrMouse.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs every 50 ms (tmrMouse.Interval). It samples the cursor and adds the distance moved
    ''' since the previous sample to both running totals. A move between two samples is counted as a
    ''' straight line, so a curve is measured by its chords.
    ''' </summary>
    Private Sub tmrMouse_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrMouse.Tick
        Dim x As Point

        ' Ukrywa się od razu w Taskbar
        If WindowState = FormWindowState.Minimized Then ShowInTaskbar = False

        Dim Dx, Dy As Single
        Dim Licznik As String

        Licznik = ""

        ' Tutaj maierzy ruchy i wykonuje operacje wyników

        ' Pobiera współrzędne myszy na ekranie
        ' Zmienna X i zmienna Y po to żeby to się kasowało przy każdym przebiegu nowym
        GetCursorPos(x)

        ' Pamięta stan pozycji myszy 
        If Mouse_X_Tmp = -32768 Then
            ' Pobiera oryginalne macierze aktualnici X i Y mysy
            Mouse_X_Tmp = x.X
            Mouse_Y_Tmp = x.Y
            Exit Sub
        End If

        ' Sprawdza czy jest różnica między macierzą pamiętającą X i Y a tą aktualną,
        ' to takie uproszczenie żeby nie mnożyć ifów
        If x.X <> Mouse_X_Tmp Then Licznik = "X"
        If x.Y <> Mouse_Y_Tmp Then Licznik = Licznik & "Y"

        If Licznik = "" Then Exit Sub
        If Licznik = "X" Then
            If x.X > Mouse_X_Tmp Then
                ' Zwiększam zmienna Pxs
                Przebieg_Px = Przebieg_Px + (x.X - Mouse_X_Tmp)
                ' Only one axis moved, so the absolute pixel difference is multiplied by that
                ' axis's scale. For example, 100 px at 0.019635 cm/px adds 1.9635 cm.
                Przebieg_Cm = Przebieg_Cm + ((x.X - Mouse_X_Tmp) * Ekran_X_Dz)
            Else
                ' Zmniejszam zmienna Pxs
                Przebieg_Px = Przebieg_Px + (Mouse_X_Tmp - x.X)
                Przebieg_Cm = Przebieg_Cm + ((Mouse_X_Tmp - x.X) * Ekran_X_Dz)
            End If
            ' Aktualizuje Label2 Wynikiem odległości
            Call Wyswietl_Wynik()
            ' Przepisuje pozycję X
            Mouse_X_Tmp = x.X
        ElseIf Licznik = "Y" Then
            If x.Y > Mouse_Y_Tmp Then
                ' Zwiększam zmienna Pxs
                Przebieg_Px = Przebieg_Px + (x.Y - Mouse_Y_Tmp)
                Przebieg_Cm = Przebieg_Cm + ((x.Y - Mouse_Y_Tmp) * Ekran_Y_Dz)
            Else
                ' Zmniejszam zmienna Pxs
                Przebieg_Px = Przebieg_Px + (Mouse_Y_Tmp - x.Y)
                Przebieg_Cm = Przebieg_Cm + ((Mouse_Y_Tmp - x.Y) * Ekran_Y_Dz)
            End If
            ' Aktualizuje Label2 Wynikiem odległości
            Call Wyswietl_Wynik()
            ' Przepisuje pozycję Y
            Mouse_Y_Tmp = x.Y
        Else
            ' Mierzy nachylenie wektora przemieszczania myszy
            ' Dzięki temu podając jej wektory mfierzy
            ' Mysz zmierzy jednocześnie odległość obu osi
            If x.X > Mouse_X_Tmp Then
                Dx = x.X - Mouse_X_Tmp
            Else
                Dx = Mouse_X_Tmp - x.X
            End If
            Mouse_X_Tmp = x.X
            If x.Y > Mouse_Y_Tmp Then
                Dy = x.Y - Mouse_Y_Tmp
            Else
                Dy = Mouse_Y_Tmp - x.Y
            End If
            Mouse_Y_Tmp = x.Y
            ' This is the straight-line pixel distance, e.g. Dx 3 and Dy 4 add 5. Przebieg_Px is a
            ' Long, so the root is rounded on assignment: a 1,1 step adds 1 rather than 1.41.
            Przebieg_Px = Przebieg_Px + Math.Sqrt((Dx * Dx) + (Dy * Dy))
            ' Przebieg w cm 
            Przebieg_Cm = Przebieg_Cm + Math.Sqrt((Dx * Dx) + (Dy * Dy)) * ((Ekran_X_Dz + Ekran_Y_Dz) / 2)
            ' Aktualizuje Label2 Wynikiem odległości
            Call Wyswietl_Wynik()
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' PIKSELE
        If Not Start_F Then Exit Sub
        Units = " px"
        ' Wpisuje zmianę jednostki do rejestru
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Wynik", "0")
        ' Aktualizuje Label2 Wynikiem odległości
        Call Wyswietl_Wynik()
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' CALE
        If Not Start_F Then Exit Sub
        Units = " cali"
        ' Wpisuje zmianę jednostki do rejestru
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Wynik", "1")
        ' Aktualizuje Label2 Wynikiem odległości
        Call Wyswietl_Wynik()
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        ' CENTYMETRY
        If Not Start_F Then Exit Sub
        Units = " cm"
        ' Wpisuje zmianę jednostki do rejestru
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Wynik", "2")
        ' Aktualizuje Label2 Wynikiem odległości
        Call Wyswietl_Wynik()
    End Sub
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        ' METRY
        If Not Start_F Then Exit Sub
        Units = " m"
        ' Wpisuje zmianę jednostki do rejestru
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Wynik", "3")
        ' Aktualizuje Label2 Wynikiem odległości
        Call Wyswietl_Wynik()
    End Sub
    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        ' KILOMETRY
        If Not Start_F Then Exit Sub
        Units = " km"
        ' Wpisuje zmianę jednostki do rejestru
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Wynik", "4")
        ' Aktualizuje Label2 Wynikiem odległości
        Call Wyswietl_Wynik()
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' The menu text doubles as the visibility flag: "Pokaż" means hidden and "Ukryj" means
        ' shown. Every hide and show path sets it, so this handler and
        ' OtwórzToolStripMenuItem_Click must stay alike.
        If OtwórzToolStripMenuItem.Text = "Pokaż" Then
            OtwórzToolStripMenuItem.Text = "Ukryj"
            ' --- PONIŻEJ ZOSTAJE JAKA ZASTĘPCZA POZYCJA
            ' --- BO USTAWIONA PRZY POŁĄCZENIU OSTATNIM OKNIE OPCJI
            ' --- SPRAWDZA CZY JEST JEDEN CZY WIĘCEJ EKRANÓW
            ' --- POKAZUJE NA JAKIEJ MNIEJ WIĘCEJ POZYCJI JEST WIDOCZNE
            ' --- OKNO DLA JEDNEGO EKRANU - DLA DWÓCH TRZEBA BĘDZIE CYKNĄĆ NA NAZWIE PIONOWEJ

            Me.Show()
            Me.BringToFront()
            ShowInTaskbar = True
            Dim i As String
            i = GetSetting(My.Application.Info.Title, "Ustawienia", "Form_X", "")
            Pozycja_X = Val(i)
            ' StartPosition is Manual in the designer, so the Left and Top set here are honoured.
            Me.Left = Pozycja_X
            i = GetSetting(My.Application.Info.Title, "Ustawienia", "Form_Y", "")
            Pozycja_Y = Val(i)
            Me.Top = Pozycja_Y
            WindowState = FormWindowState.Normal
            TabControl1.SelectTab(0)
        Else
            OtwórzToolStripMenuItem.Text = "Pokaż"

            ' Pobiera dane o położeniu okna i zapisuje na temat pozycji Okna.
            ' Dzięki czemu przy ponownym załączeniu, okno pojawia się
            ' Tam, gdzie zostało przestawione - zapamiętuje to np. w Windows-7
            Pozycja_X = Me.Left
            Pozycja_Y = Me.Top

            SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_X", Trim(Str(Pozycja_X)))
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_Y", Trim(Str(Pozycja_Y)))
            WindowState = FormWindowState.Minimized
            ShowInTaskbar = False
            Me.Hide()

        End If
    End Sub

    Private Sub Dodaj_Do_AutoStartu_W_Rejestrze()
        Dim Klucz As RegistryKey
        Dim Tmp As String

        Klucz = Registry.CurrentUser.OpenSubKey("SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\RUN", True)
        Tmp = Application.ExecutablePath
        ' A value under HKCU Run makes Windows start the program at this user's logon. Its name is
        ' the application title, the same name read at load and removed in
        ' Skasuj_Z_AutoStartu_W_Rejestrze.
        Klucz.SetValue(My.Application.Info.Title, Tmp)
        MsgBox("Program został dodany do Autostartu systemu Windows.")
        Klucz.Close()
    End Sub

    Private Sub Skasuj_Z_AutoStartu_W_Rejestrze()
        Dim Klucz As RegistryKey
        Klucz = Registry.CurrentUser.OpenSubKey("SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\RUN", True)
        If Klucz.GetValue(My.Application.Info.Title) <> "" Then
            Klucz.DeleteValue(My.Application.Info.Title)
            MsgBox("Program został usunięty z Autostartu systemu Windows.")
        End If
        Klucz.Close()
    End Sub

    Private Sub AutostartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutostartToolStripMenuItem.Click
        ' The check mark is the form's only record of the autostart state. It is set from the
        ' registry at load and flipped here before the registry is changed.
        If AutostartToolStripMenuItem.Checked = False Then
            ' DODAJE DO AUTOSTARTU
            AutostartToolStripMenuItem.Checked = True
            Dodaj_Do_AutoStartu_W_Rejestrze()
        Else
            ' KASUJE Z AUTOSTARTU
            AutostartToolStripMenuItem.Checked = False
            Skasuj_Z_AutoStartu_W_Rejestrze()
        End If
    End Sub

    Private Sub OtwórzToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtwórzToolStripMenuItem.Click
        If OtwórzToolStripMenuItem.Text = "Pokaż" Then
            OtwórzToolStripMenuItem.Text = "Ukryj"
            ' --- PONIŻEJ ZOSTAJE JAKA ZASTĘPCZA POZYCJA
            ' --- BO USTAWIONA PRZY POŁĄCZENIU OSTATNIM OKNIE OPCJI
            ' --- NA WINDOWS-7 TEGO NIE WIDZĘ
            Me.Show()
            Me.BringToFront()
            ShowInTaskbar = True
            Dim i As String
            i = GetSetting(My.Application.Info.Title, "Ustawienia", "Form_X", "")
            Pozycja_X = Val(i)
            Me.Left = Pozycja_X
            i = GetSetting(My.Application.Info.Title, "Ustawienia", "Form_Y", "")
            Pozycja_Y = Val(i)
            Me.Top = Pozycja_Y
            WindowState = FormWindowState.Normal
            TabControl1.SelectTab(0)
        Else
            OtwórzToolStripMenuItem.Text = "Pokaż"

            ' Pobiera dane o położeniu okna i zapisuje na temat pozycji Okna.
            ' Dzięki czemu przy ponownym załączeniu, okno pojawia się
            ' Tam, gdzie zostało przestawione - zapamiętuje to np. w Windows-7
            Pozycja_X = Me.Left
            Pozycja_Y = Me.Top

            SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_X", Trim(Str(Pozycja_X)))
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_Y", Trim(Str(Pozycja_Y)))

            WindowState = FormWindowState.Minimized
            ShowInTaskbar = False
            Me.Hide()
        End If
    End Sub

    Private Sub ZakończToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZakończToolStripMenuItem.Click
        tmrMouse.Enabled = False
        tmrRejestr.Enabled = False

        ' Wpisuje przebytą pozycję do Rejestru
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Px", Trim(Str(Przebieg_Px)))
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Cm", Trim(Str(Przebieg_Cm)))

        ' ZAMYKAM OTRZYMYWANIE LICZEBNOSCI OKNA TYLKO WTEDY
        ' GDY JEST W POZYCJI NORMAL - A NIE MINIMALIZOWANY
        If WindowState = FormWindowState.Normal Then
            ' Pobiera dane o położeniu okna i zapisuje na temat pozycji Okna.
            ' Dzięki czemu przy ponownym załączeniu, okno pojawia się
            ' Tam, gdzie zostało przestawione - zapamiętuje to np. w Windows-7
            Pozycja_X = Me.Left
            Pozycja_Y = Me.Top

            SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_X", Trim(Str(Pozycja_X)))
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_Y", Trim(Str(Pozycja_Y)))
        End If

        NotifyIcon1.Dispose()
        End
    End Sub

    ''' <summary>
    ''' Hides to the tray and saves the counters and position, the same as the tray "Ukryj" path.
    ''' Minimalizuj_2_Click repeats these steps.
    ''' </summary>
    Private Sub Minimalizuj_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Minimalizuj_1.Click
        ' Zmienia odzywanie się Formy do tray
        OtwórzToolStripMenuItem.Text = "Pokaż"

        ' Pobiera stan licznikó PX i CM i zapisuje w Rejestrze Windows
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Px", Trim(Str(Przebieg_Px)))
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Cm", Trim(Str(Przebieg_Cm)))

        ' Po czym minimalizuje program
        ' Pobiera dane o położeniu okna i zapisuje na temat pozycji Okna.
        ' Dzięki czemu przy ponownym załączeniu, okno pojawia się
        ' Tam, gdzie zostało przestawione - zapamiętuje to np. w Windows-7
        Pozycja_X = Me.Left
        Pozycja_Y = Me.Top

        SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_X", Trim(Str(Pozycja_X)))
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_Y", Trim(Str(Pozycja_Y)))

        WindowState = FormWindowState.Minimized
        ShowInTaskbar = False
        Me.Hide()

    End Sub

    Private Sub Minimalizuj_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Minimalizuj_2.Click
        ' Zmienia odzywanie się Formy do tray
        OtwórzToolStripMenuItem.Text = "Pokaż"

        ' Pobiera stan licznikó PX i CM i zapisuje w Rejestrze Windows
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Px", Trim(Str(Przebieg_Px)))
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Cm", Trim(Str(Przebieg_Cm)))

        ' Po czym minimalizuje program
        ' Pobiera dane o położeniu okna i zapisuje na temat pozycji Okna.
        ' Dzięki czemu przy ponownym załączeniu, okno pojawia się
        ' Tam, gdzie zostało przestawione - zapamiętuje to np. w Windows-7
        Pozycja_X = Me.Left
        Pozycja_Y = Me.Top

        SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_X", Trim(Str(Pozycja_X)))
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_Y", Trim(Str(Pozycja_Y)))

        WindowState = FormWindowState.Minimized
        ShowInTaskbar = False
        Me.Hide()

    End Sub

    ''' <summary>
    ''' The form has no close box (ControlBox False), so this button and the tray menu item are the
    ''' exit paths. End stops the process without raising FormClosing, which is why the counters and
    ''' position are saved here first.
    ''' </summary>
    Private Sub Zakończ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zakończ.Click
        tmrMouse.Enabled = False
        tmrRejestr.Enabled = False

        ' Wpisuje przebytą pozycję do Rejestru
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Px", Trim(Str(Przebieg_Px)))
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Cm", Trim(Str(Przebieg_Cm)))

        ' Pobiera dane o położeniu okna i zapisuje na temat pozycji Okna.
        ' Dzięki czemu przy ponownym załączeniu, okno pojawia się
        ' Tam, gdzie zostało przestawione - zapamiętuje to np. w Windows-7
        Pozycja_X = Me.Left
        Pozycja_Y = Me.Top

        SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_X", Trim(Str(Pozycja_X)))
        SaveSetting(My.Application.Info.Title, "Ustawienia", "Form_Y", Trim(Str(Pozycja_Y)))

        ' Disposing removes the tray icon at once. End alone would leave it shown until the tray
        ' redraws.
        NotifyIcon1.Dispose()
        End
    End Sub

    Private Sub Eksport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Eksport.Click
        Dim ofd As New SaveFileDialog
        Dim Tmp1, Tmp2 As String
        Dim Data As Date

        Tmp1 = Environ("TEMP")
        Data = Today()
        Tmp2 = "Mouse_Recorder_" & Replace(Data.ToShortDateString, "/", "-") & ".Reg"

        ' The .reg file is built in TEMP under the default name, then moved to the chosen path.
        ' The name contains today's date in the current culture's short format, with any slash,
        ' which would be taken for a folder, written as a dash.
        Kopiuj_Klucz_Do_Reg_W_Temp(Tmp2)

        ofd.Filter = ("Plik rejestru|*.Reg")
        ofd.FileName = (Tmp2)

        If ofd.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Dim Plik As String
            Plik = ofd.FileName
            ' Tu jest dodane sprawdzenie na istnienie dubla pliku
            ' Najpierw sprawdza czy już nie ma doboa takiej samej (dozwolonej nazwy foramtu REG)
            If File.Exists(Plik) Then
                File.Delete(Plik)
            End If
            System.IO.File.Move(Tmp1 & "\" & Tmp2, Plik)
        End If
    End Sub

    Private Sub Kopiuj_Klucz_Do_Reg_W_Temp(ByVal Nazwa_Pliku As String)
        Dim Klucz As RegistryKey
        Dim Klucz_Zawartosc() As String
        Dim Klucz_Opis, Klucz_Zawartosc1 As String
        Dim Tmp1, Tmp2 As String

        ' SaveSetting keeps its values under HKCU\Software\VB and VBA Program
        ' Settings\<title>\<section>, so this opens the same key the program writes.
        Klucz = Registry.CurrentUser.OpenSubKey("SOFTWARE\VB And VBA Program Settings\" & My.Application.Info.Title & "\Ustawienia")
        Klucz_Zawartosc = Klucz.GetValueNames

        Tmp1 = Environ("TEMP")
        ' Usuwa pozostałość po poprzednim eksporcie
        If File.Exists(Tmp1 & "\" & Nazwa_Pliku) Then
            File.Delete(Tmp1 & "\" & Nazwa_Pliku)
        End If
        FileOpen(1, Tmp1 & "\" & Nazwa_Pliku, OpenMode.Append)
        ' Regedit expects this header line, a blank line, then the bracketed key path. Klucz.Name
        ' gives the full path starting with HKEY_CURRENT_USER.
        PrintLine(1, "Windows Registry Editor Version 5.00")
        PrintLine(1, "")

        PrintLine(1, "[" & Klucz.Name & "]")
        FileClose(1)
        For Each Klucz_Zawartosc1 In Klucz_Zawartosc
            Klucz_Opis = GetSetting(My.Application.Info.Title, "Ustawienia", Klucz_Zawartosc1, "")

            ' Each setting is written as a "name"="value" string entry, which matches SaveSetting
            ' storing everything as strings.
            Tmp2 = """" & Klucz_Zawartosc1 & """=""" & Klucz_Opis & """"
            FileOpen(1, Tmp1 & "\" & Nazwa_Pliku, OpenMode.Append)
            PrintLine(1, Tmp2)
            FileClose(1)
        Next Klucz_Zawartosc1
        Klucz.Close()
    End Sub

    ''' <summary>
    ''' Clears only the two counters and the start date. The unit and the monitor sizes stay as they
    ''' are.
    ''' </summary>
    Private Sub Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset.Click
        Dim i As DialogResult
        Dim Data As Date
        i = MessageBox.Show("Skasowane zostaną wyniki pomiaru!" & Chr(10) & "Data rozpoczęcia pomiaru zostanie ustawiona na dzisiejszą." & Chr(10) & "Ustawienia użytkownika pozostaną bez zmian.", "Czy skasować wyniki?", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
        If i = Windows.Forms.DialogResult.OK Then
            tmrMouse.Enabled = False

            SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Px", "0")
            Przebieg_Px = 0
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Przebieg_Cm", "0")
            Przebieg_Cm = 0
            Label3.Text = "0,0" & Units
            ' Wpisuje datę załączenia programu
            Data = Today()
            SaveSetting(My.Application.Info.Title, "Ustawienia", "Start Pomiaru", Data)
            Label4.Text = "Od dnia - " & Data & " - kursor myszy przebył:"

            tmrMouse.Enabled = True
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        LinkLabel1.Links(0).LinkData = "http://www.widgetworks.example"
        Process.Start(LinkLabel1.Links(0).LinkData.ToString)
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        LinkLabel2.Links(0).LinkData = "http://www.widgetworks.example"
        Process.Start(LinkLabel2.Links(0).LinkData.ToString)
    End Sub
End Class
