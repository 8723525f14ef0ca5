''' <summary>
''' Holds every interface string of the program in public fields that the forms read directly.
''' SPRACHE is the language code. Form1_Load takes it from the saved "language" setting, then calls
''' GetSprache to fill the fields and translator to copy the menu strings onto the menu items. A new
''' SPRACHE therefore shows only after GetSprache runs and the forms apply the strings again. Until
''' the first GetSprache call, every string field is Nothing.
''' </summary>
Module lng
    Public SPRACHE As String = "en"

    ''' <summary>
    ''' In each of these declarations the trailing As String applies to every name on the line, so
    ''' all the fields are Strings.
    ''' </summary>
    Public lng_settings, lng_stream_quality, lng_autostart, lng_close As String
    Public lng_quality_all, lng_quality_low, lng_quality_high As String
    Public lng_system, lng_appearance, lng_background_color, lng_transparency As String
    Public lng_menu_settings, lng_menu_back, lng_menu_stop, lng_menu_exit As String
    Public lng_update_available, lng_no_update As String

    ' Fills the strings for SPRACHE; any other code than de or pl gives English.
    Sub GetSprache()
        Select Case SPRACHE
            Case "de"
                lng_settings = "Einstellungen"
                lng_stream_quality = "Streamqualität"
                lng_autostart = "Mit dem System starten"
                lng_close = "Schließen"
                lng_quality_all = "Alle"
                lng_quality_low = "Niedrig"
                lng_quality_high = "Hoch"
                lng_system = "System"
                lng_appearance = "Aussehen"
                lng_background_color = "Hintergrundfarbe"
                lng_transparency = "Transparenz"
                lng_menu_settings = "Einstellungen"
                lng_menu_back = "Zurück"
                lng_menu_stop = "Stopp"
                lng_menu_exit = "Beenden"
                ' Ends in a colon and a space because CheckUpdate appends the newest version
                ' number directly after it.
                lng_update_available = "Eine neue Version von ExploRadio ist verfügbar: "
                lng_no_update = "Kein Update verfügbar."
            Case "pl"
                lng_settings = "Ustawienia"
                lng_stream_quality = "Jakość strumienia"
                lng_autostart = "Uruchamiaj z systemem"
                lng_close = "Zamknij"
                lng_quality_all = "Wszystkie"
                lng_quality_low = "Niska"
                lng_quality_high = "Wysoka"
                lng_system = "System"
                lng_appearance = "Wygląd"
                lng_background_color = "Kolor tła"
                lng_transparency = "Przezroczystość"
                lng_menu_settings = "Ustawienia"
                lng_menu_back = "Wstecz"
                lng_menu_stop = "Zatrzymaj"
                lng_menu_exit = "Zakończ"
                lng_update_available = "Dostępna jest nowa wersja ExploRadio: "
                lng_no_update = "Brak aktualizacji."
            ' Also taken when SPRACHE is Nothing or empty, so a missing setting still fills every
            ' field in English.
            Case Else
                lng_settings = "Settings"
                lng_stream_quality = "Stream quality"
                lng_autostart = "Start with the system"
                lng_close = "Close"
                lng_quality_all = "All"
                lng_quality_low = "Low"
                lng_quality_high = "High"
                lng_system = "System"
                lng_appearance = "Appearance"
                lng_background_color = "Background color"
                lng_transparency = "Transparency"
                lng_menu_settings = "Settings"
                lng_menu_back = "Back"
                lng_menu_stop = "Stop"
                lng_menu_exit = "Exit"
                lng_update_available = "A new version of ExploRadio is available: "
                lng_no_update = "No update available."
        End Select
    End Sub

End Module
